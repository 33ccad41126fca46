' Shows a per-brand summary grid for the selected product under the active tactic, with a final
' MARKET row that holds the same figures over all brands together. doIt is the single refresh
' path: the product combo, the view combo and both check boxes call it. It picks the facility or
' merchandising query, then applies header translation, number formats, bold for the market row
' and the window title. Each detail method runs two queries on the same joined data, one grouped
' and one for the whole product, and appends the second result to the first table before binding
' it to DataGridView1. The copy button captures the window into a bitmap through GDI BitBlt and
' places it on the clipboard.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Public Class Frm_FAC_MERCH
    ''' <summary>
    ''' Holds the most recent window capture; GetFormImage disposes it before each new capture, and
    ''' the copy button hands it to the clipboard.
    ''' </summary>
    Private formImage As Bitmap


    ''' <summary>
    ''' Fills the grid with facility averages per brand for the selected product, followed by one
    ''' MARKET row of the same averages over every brand.
    ''' </summary>
    Private Sub FacilityDetail(typeOperation As Boolean, siteBysite As Boolean)
        Dim cmdStr As String
        ' The product key is concatenated straight into both queries below, so the two result sets
        ' always cover the same product.
        Dim product As Integer = Producto.SelectedValue
        Dim grouping As String
        Dim grouping2 As String
        ' When both flags are set, the type-of-operation split wins because it is tested first;
        ' grouping2 adds the extra TYPE OP column only in that case, which is why the market row
        ' is shifted by two columns instead of one further down.
        If typeOperation Then
            grouping = " VVSR_TAC.BR_NAME, VVSR_TAC.REF_PROD,VVSR_TAC. TYPE_OF_OPERATION "
            grouping2 = " Get_LK(VVSR_TAC.TYPE_OF_OPERATION,2, 'TYPE_OF_OPERATION') as 'TYPE OP', "

        ElseIf siteBysite Then
            ' Grouping by outlet returns one row per site, but the outlet id is not selected, so
            ' the column layout stays Brand followed by the aggregates.
            grouping = " VVSR_TAC.Outl_ID, VVSR_TAC.BR_NAME, VVSR_TAC.REF_PROD "
            grouping2 = ""
        Else
            grouping = " VVSR_TAC.BR_NAME, VVSR_TAC.REF_PROD "
            grouping2 = ""
        End If

        ' The derived table OUTL_TBL takes each outlet's tactic-specific row from OUTL_TAC when
        ' one exists for the active tactic, and otherwise its base row from OUTL. Only rows with
        ' CALC_AFT_CIERRE above zero count. Vol/SFP is a ratio of averages, not an average of
        ' ratios: volumes 100 and 300 with FP 2 and 6 give 200/4 = 50.
        cmdStr = "Select VVSR_TAC.BR_NAME As Brand, " & grouping2 & " Avg(VVSR_TAC.CALC_VOL) As Volume, Count(VVSR_TAC.OUTL_ID) As `# Outl`, " &
                              " Avg(VVSR_TAC.FAC_SCR) As FACILITY,   AVG(PUMPS) as PUMPS, Avg(FP) As FP, " &
                              " Avg(VVSR_TAC.CALC_VOL)/Avg(FP) As `Vol/SFP`, Avg(LOTDEPTH) As `Lot Depth`, Avg(LOTFRONT) As `Lot Front`, " &
                              " Avg(ACCESSIBILITY_RATING) As Access, Avg(APPEARANCE_RATING) As Appearance, Avg(VISIBILITY_RATING) As Visibility  " &
                              " From VVSR_TAC INNER Join " &
                              " ( " &
                              " Select OUTL_ID, (`GAS_ATTD_PUMPS` + `GAS_SELF_PUMPS` ) AS Pumps, (`GAS_ATTD_CANOPY_FP` + `GAS_ATTD_NO_CANOPY_FP` + `GAS_SELF_CANOPY_FP` + `GAS_SELF_NO_CANOPY_FP`) AS FP,   `LOTDEPTH`, `LOTFRONT`, ACCESSIBILITY_RATING, APPEARANCE_RATING, VISIBILITY_RATING " &
                              " From OUTL  " &
                              " Where OUTL_ID Not In (Select OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & ")  " &
                              " Union  " &
                              " Select OUTL_ID, (`GAS_ATTD_PUMPS` + `GAS_SELF_PUMPS` ) As Pumps,  (`GAS_ATTD_CANOPY_FP` + `GAS_ATTD_NO_CANOPY_FP` + `GAS_SELF_CANOPY_FP` + `GAS_SELF_NO_CANOPY_FP`) As FP,   `LOTDEPTH`, `LOTFRONT`, ACCESSIBILITY_RATING, APPEARANCE_RATING, VISIBILITY_RATING  " &
                              " From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & "  " &
                              " ) OUTL_TBL  On VVSR_TAC.TACTIC_ID =" & Active_TACTIC_ID & " And VVSR_TAC.OUTL_ID=OUTL_TBL.OUTL_ID And VVSR_TAC.CALC_AFT_CIERRE>0 And REF_PROD=" & product & " GROUP BY " & grouping & " ORDER BY Avg(VVSR_TAC.FAC_SCR) DESC;"

        Dim dSet As DataSet = queryDataSet(cmdStr)

        Dim dTable As New DataTable
        Dim FDRow As DataRow
        Dim mQuery As String
        ' Repeats the same aggregates in the same order but without Brand, grouped only by
        ' product, so it yields at most one row for the whole market. The column order must match
        ' the brand query after its leading columns, because the copy below is done by position.
        mQuery = "Select Avg(VVSR_TAC.CALC_VOL) As Volume, Count(VVSR_TAC.OUTL_ID) As `# Outl`, " &
                              " Avg(VVSR_TAC.FAC_SCR) As FACILITY,   AVG(PUMPS) as PUMPS, Avg(FP) As FP, " &
                              " Avg(VVSR_TAC.CALC_VOL)/Avg(FP) As `Vol/SFP`, Avg(LOTDEPTH) As `Lot Depth`, Avg(LOTFRONT) As `Lot Front`, " &
                              " Avg(ACCESSIBILITY_RATING) As Access, Avg(APPEARANCE_RATING) As Appearance, Avg(VISIBILITY_RATING) As Visibility  " &
                              " From VVSR_TAC INNER Join " &
                              " ( " &
                              " Select OUTL_ID, TYPE_OF_OPERATION, (`GAS_ATTD_PUMPS` + `GAS_SELF_PUMPS` ) AS Pumps, (`GAS_ATTD_CANOPY_FP` + `GAS_ATTD_NO_CANOPY_FP` + `GAS_SELF_CANOPY_FP` + `GAS_SELF_NO_CANOPY_FP`) AS FP,   `LOTDEPTH`, `LOTFRONT`, ACCESSIBILITY_RATING, APPEARANCE_RATING, VISIBILITY_RATING " &
                              " From OUTL  " &
                              " Where OUTL_ID Not In (Select OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & ")  " &
                              " Union  " &
                              " Select OUTL_ID, TYPE_OF_OPERATION, (`GAS_ATTD_PUMPS` + `GAS_SELF_PUMPS` ) As Pumps,  (`GAS_ATTD_CANOPY_FP` + `GAS_ATTD_NO_CANOPY_FP` + `GAS_SELF_CANOPY_FP` + `GAS_SELF_NO_CANOPY_FP`) As FP,   `LOTDEPTH`, `LOTFRONT`, ACCESSIBILITY_RATING, APPEARANCE_RATING, VISIBILITY_RATING  " &
                              " From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & "  " &
                              " ) OUTL_TBL  On VVSR_TAC.TACTIC_ID =" & Active_TACTIC_ID & " And VVSR_TAC.OUTL_ID=OUTL_TBL.OUTL_ID And VVSR_TAC.CALC_AFT_CIERRE>0 And REF_PROD=" & product & " GROUP BY VVSR_TAC.REF_PROD  ORDER BY Avg(VVSR_TAC.FAC_SCR) DESC;"
        dTable = queryDataTable(mQuery)
        ' No market row means the product has no qualifying data; the method returns before
        ' touching the grid, so the grid keeps whatever it showed before.
        If dTable.Rows.Count = 0 Then
            MsgBox("There is not info por that product")
            Return
        End If

        FDRow = dTable.Rows(0)
        Dim dRed As New DataTable
        ' Creating the row from the brand table gives it the same schema. Any field not copied,
        ' such as TYPE OP in the split view, stays DBNull.
        Dim rw As DataRow = dSet.Tables(0).NewRow

        rw.Item("Brand") = "MARKET"
        ' Market column i lands in brand column i+1, or i+2 when TYPE OP sits between Brand and
        ' Volume; for example, Volume moves from market column 0 to grid column 1 or 2.
        If typeOperation Then
            For i = 0 To dTable.Columns.Count - 1
                rw.Item(i + 2) = FDRow.Item(i)
            Next
        Else

            For i = 0 To dTable.Columns.Count - 1
                rw.Item(i + 1) = FDRow.Item(i)
            Next
        End If
        ' Rows.Add appends at the end, so MARKET follows the brands, which are already sorted by
        ' descending facility score.
        dSet.Tables(0).Rows.Add(rw)
        With DataGridView1
            ' Clearing the columns before rebinding drops the columns and formats from the
            ' previous view, so the generated columns match the new table.
            .Columns.Clear()
            .DataSource = dSet.Tables(0)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            ' RGB builds an OLE colour integer, which FromOle turns into the Color used for
            ' alternate rows.
            .AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(211, 222, 229))
            .ColumnHeadersHeight = 40
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AllowUserToAddRows = False
            .RowHeadersVisible = False
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Formats are chosen by the column name the query aliased: two decimals for Dist and
            ' Efic Oper, thousands with no decimals for Volume, FACILITY and Vol/SFP, and one
            ' decimal otherwise. doIt later overrides the format of integer and double columns.
            For i = 0 To .ColumnCount - 1
                If .Columns(i).Name = "Dist" Or .Columns(i).Name = "Efic Oper" Then
                    .Columns(i).DefaultCellStyle.Format = "f2"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ElseIf .Columns(i).Name = "Volume" Or .Columns(i).Name = "FACILITY" Or .Columns(i).Name = "Vol/SFP" Then
                    .Columns(i).DefaultCellStyle.Format = "N0"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Else
                    .Columns(i).DefaultCellStyle.Format = "f1"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
                If .Columns(i).Name = "Brand" Then
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(i).Width = 80
                End If
            Next
            ' Header text is translated from the column name; the name itself stays the SQL alias,
            ' which the formatting checks above depend on.
            For i = 0 To .ColumnCount - 1
                .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
            Next
            .EndEdit()
            .Refresh()
            .Parent.Refresh()
        End With
    End Sub
    ''' <summary>
    ''' Same two-query pattern as FacilityDetail, using merchandising, opening-hours, credit and
    ''' sales measures, sorted by descending merchandising score.
    ''' </summary>
    Private Sub MerchDetail(Type_of_Operation As Boolean, siteBysite As Boolean)
        Dim cmdStr As String
        Dim product As Integer = Producto.SelectedValue
        Dim grouping As String
        Dim grouping2 As String
        Dim credit As String
        If Type_of_Operation Then
            grouping = " VVSR_TAC.BR_NAME, VVSR_TAC.REF_PROD,VVSR_TAC. TYPE_OF_OPERATION "
            grouping2 = " Get_LK(VVSR_TAC.TYPE_OF_OPERATION,2, 'TYPE_OF_OPERATION') as 'TYPE OP', "

        ElseIf siteBysite Then
            grouping = " VVSR_TAC.Outl_ID, VVSR_TAC.BR_NAME, VVSR_TAC.REF_PROD "
            grouping2 = ""
        Else
            grouping = " VVSR_TAC.BR_NAME, VVSR_TAC.REF_PROD "
            grouping2 = ""
        End If
        ' Product 1 reads the gas credit fields; every other product reads the diesel business
        ' credit fields, under the same aliases, so the grid layout does not change.
        If product = 1 Then
            credit = "Avg(If(GAS_CREDIT_PCT = 0, null, GAS_CREDIT_PCT)) As `Credit %`, Avg(If(GAS_CREDIT_DAYS=0,null, GAS_CREDIT_DAYS)) As 'Credit Days', "
        Else
            credit = "Avg(If(DSL_BSNS_CREDIT_PCT = 0, null, DSL_BSNS_CREDIT_PCT)) As `Credit %`, Avg(If(DSL_BSNS_CREDIT_DAYS=0,null, DSL_BSNS_CREDIT_DAYS)) As 'Credit Days', "

        End If

        ' Wrapping a field as If(x=0, null, x) makes AVG skip zeros: values 0, 10 and 20 average
        ' 15 rather than 10. Sunday hours are averaged with their zeros, and # CST is a sum, not
        ' an average.
        cmdStr = "Select VVSR_TAC.BR_NAME As Brand," & grouping2 & " Avg(VVSR_TAC.CALC_VOL) As Volume, Count(VVSR_TAC.OUTL_ID) As `# Outl`, " &
                " Avg(VVSR_TAC.Merch_SCR) AS Merch, " &
                "   Avg(if(HOURS_OPEN_MON_FRI=0,null, HOURS_OPEN_MON_FRI)) AS `Hours M-F`, Avg(if( HOURS_OPEN_SAT=0,null, HOURS_OPEN_SAT)) AS `Hours SAT`, " &
                " Avg(HOURS_OPEN_SUN) AS `Hours SUN`, " & credit &
                " Sum(P3_OFFR_ANS) as `# CST`, " &
                " Avg(if(P3_VOL=0,null,P3_VOL)) as `CST Sales`, Avg(if(OIL_CHANGE_VOL=0,null,OIL_CHANGE_VOL)) as `Oil Vol`, Avg(if(WSH_VOL=0,null,WSH_VOL)) as `WSH VOL`, Avg(if(QSR_SALES=0,null,QSR_SALES)) as `QSR SALES`" &
                " From VVSR_TAC INNER Join " &
                " ( " &
                " Select OUTL_ID, HOURS_OPEN_MON_FRI, HOURS_OPEN_SAT, HOURS_OPEN_SUN, GAS_CREDIT_PCT, GAS_CREDIT_DAYS, DSL_BSNS_CREDIT_DAYS, DSL_BSNS_CREDIT_PCT, P3_VOL, OIL_CHANGE_VOL, WSH_VOL, QSR_SALES, P3_OFFR_ANS" &
                " From OUTL  " &
                " Where OUTL_ID Not In (Select OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & ")  " &
                " Union  " &
                " Select OUTL_ID, HOURS_OPEN_MON_FRI, HOURS_OPEN_SAT, HOURS_OPEN_SUN, GAS_CREDIT_PCT, GAS_CREDIT_DAYS, DSL_BSNS_CREDIT_DAYS, DSL_BSNS_CREDIT_PCT, P3_VOL, OIL_CHANGE_VOL, WSH_VOL, QSR_SALES, P3_OFFR_ANS " &
                " From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & "  " &
                " ) OUTL_TBL  On VVSR_TAC.TACTIC_ID =" & Active_TACTIC_ID & " And VVSR_TAC.OUTL_ID=OUTL_TBL.OUTL_ID And VVSR_TAC.CALC_AFT_CIERRE>0 And REF_PROD=" & product & " GROUP BY " & grouping & " ORDER BY Avg(VVSR_TAC.Merch_SCR) DESC;"
        Dim dSet As DataSet = queryDataSet(cmdStr)
        Dim dTable As New DataTable
        Dim FDRow As DataRow
        ' The market query reuses cmdStr only after the brand result has been fetched, and it must
        ' keep its aggregates in the same order as the brand query.
        cmdStr = "Select Avg(VVSR_TAC.CALC_VOL) As Volume, Count(VVSR_TAC.OUTL_ID) As `# Outl`, " &
                " Avg(VVSR_TAC.Merch_SCR) AS Merch, " &
                "   Avg(if(HOURS_OPEN_MON_FRI=0,null, HOURS_OPEN_MON_FRI)) AS `Hours M-F`, Avg(if( HOURS_OPEN_SAT=0,null, HOURS_OPEN_SAT)) AS `Hours SAT`, " &
                " Avg(HOURS_OPEN_SUN) AS `Hours SUN`, " & credit &
                " Sum(P3_OFFR_ANS) as `# CST`, " &
                " Avg(if(P3_VOL=0,null,P3_VOL)) as `CST Sales`, Avg(if(OIL_CHANGE_VOL=0,null,OIL_CHANGE_VOL)) as `Oil Vol`, Avg(if(WSH_VOL=0,null,WSH_VOL)) as `WSH VOL`, Avg(if(QSR_SALES=0,null,QSR_SALES)) as `QSR SALES`" &
                " From VVSR_TAC INNER Join " &
                " ( " &
                " Select OUTL_ID, HOURS_OPEN_MON_FRI, HOURS_OPEN_SAT, HOURS_OPEN_SUN,  GAS_CREDIT_PCT, GAS_CREDIT_DAYS,  DSL_BSNS_CREDIT_DAYS, DSL_BSNS_CREDIT_PCT, P3_VOL, OIL_CHANGE_VOL, WSH_VOL, QSR_SALES, P3_OFFR_ANS" &
                " From OUTL  " &
                " Where OUTL_ID Not In (Select OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & ")  " &
                " Union  " &
                " Select OUTL_ID, HOURS_OPEN_MON_FRI, HOURS_OPEN_SAT, HOURS_OPEN_SUN, GAS_CREDIT_PCT, GAS_CREDIT_DAYS, DSL_BSNS_CREDIT_DAYS, DSL_BSNS_CREDIT_PCT, P3_VOL, OIL_CHANGE_VOL, WSH_VOL, QSR_SALES, P3_OFFR_ANS " &
                " From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & "  " &
                " ) OUTL_TBL  On VVSR_TAC.TACTIC_ID =" & Active_TACTIC_ID & " And VVSR_TAC.OUTL_ID=OUTL_TBL.OUTL_ID And VVSR_TAC.CALC_AFT_CIERRE>0 And REF_PROD=" & product & " GROUP BY VVSR_TAC.Ref_Prod  ORDER BY Avg(VVSR_TAC.Merch_SCR) DESC;"

        dTable = queryDataTable(cmdStr)
        If dTable.Rows.Count = 0 Then
            MsgBox("There is not info por that product")
            Return
        End If
        FDRow = dTable.Rows(0)

        Dim dRed As New DataTable
        Dim rw As DataRow = dSet.Tables(0).NewRow


        ' The MARKET label is the value doIt looks for when it bolds the market row.
        rw.Item("Brand") = "MARKET"
        If Type_of_Operation Then
            For i = 0 To dTable.Columns.Count - 1
                rw.Item(i + 2) = FDRow.Item(i)
            Next
        Else

            For i = 0 To dTable.Columns.Count - 1
                rw.Item(i + 1) = FDRow.Item(i)
            Next
        End If
        dSet.Tables(0).Rows.Add(rw)
        With DataGridView1
            .Columns.Clear()
            .DataSource = dSet.Tables(0)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = 40
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AllowUserToAddRows = False
            .RowHeadersVisible = False
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Every column other than Dist and Efic Oper gets whole-number formatting. Header
            ' translation for this view happens in doIt, not here.
            For i = 0 To .ColumnCount - 1
                If .Columns(i).Name = "Dist" Or .Columns(i).Name = "Efic Oper" Then
                    .Columns(i).DefaultCellStyle.Format = "f2"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Else
                    .Columns(i).DefaultCellStyle.Format = "N0"
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
                If .Columns(i).Name = "Brand" Then
                    .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(i).Width = 90
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Setting the combo indexes below raises their SelectedIndexChanged events, which run doIt, so
    ''' the grid is filled during load.
    ''' </summary>
    Private Sub Frm_FAC_MERCH_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only products flagged as modeled are offered. The product key is the value and the
        ' abbreviation is the text shown.
        Utilities.FillComboBox(Producto, queryDataTable("Select Ref_Prod, Abreviacion  From PRODS Where modeled=1"), False, "")
        Producto.SelectedIndex = 0

        With ComboBox1
            .Items.Clear()
            ' Index 0 selects the facility view and index 1 the merchandising view in doIt.
            .Items.Add("Inversión")
            .Items.Add("P. Comerciales")
            .SelectedIndex = 0
        End With

        With DataGridView1
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
            .ScrollBars = ScrollBars.Both

        End With
        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        DataGridView1.DefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
        DataGridView1.RowTemplate.Height = 30
        ' Bolds any row whose first cell reads MERCADO or MARKET. NZ maps a null cell to 0 before
        ' the text comparison.
        For i = 0 To DataGridView1.RowCount - 1
            If NZ(DataGridView1.Item(0, i).Value, 0).ToString.ToUpper = "MERCADO" Or NZ(DataGridView1.Item(0, i).Value, 0).ToString.ToUpper = "MARKET" Then
                DataGridView1.Rows(i).DefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            End If

        Next


        ' The title joins the market name, a label in the current language and the product
        ' description read for the selected key. Rows(0) assumes the key exists in PRODS.
        Me.Text = Utilities.Market_Name & IIf(Language = "Spanish", " |  Detalle Variable Inversión  |  ", " | Facility Summary ") & QueryView("Select Prod_desc_txt From PRODS Where REF_PROD=" & Producto.SelectedValue & ";").Rows(0)(0)

        ' Clearing the current cell as well as the selection leaves no row highlighted when the
        ' form opens.
        DataGridView1.ClearSelection()
        DataGridView1.CurrentCell = Nothing
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        doIt()
    End Sub


    ''' <summary>
    ''' Central refresh called by every control handler. Query errors are shown in a message box,
    ''' and the formatting after the Try block still runs on whatever the grid then holds.
    ''' </summary>
    Public Sub doIt()
        Try
            ' Index 2 has no view behind it, and the load code only adds two items.
            If ComboBox1.SelectedIndex = 0 Then
                FacilityDetail(CheckBox1.Checked, CheckBox2.Checked)
            ElseIf ComboBox1.SelectedIndex = 1 Then
                MerchDetail(CheckBox1.Checked, CheckBox2.Checked)
            ElseIf ComboBox1.SelectedIndex = 2 Then


            End If
            With DataGridView1
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Translating headers again outside the Try keeps them translated even when the detail
        ' method threw partway through.
        For i = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).HeaderText = Translated_Str(DataGridView1.Columns(i).Name)
        Next
        ' Overrides formats by column data type: a type name containing Int gets grouped digits,
        ' and Double gets up to two decimals. With these # patterns a zero value displays as an
        ' empty cell. Columns of other types keep the format the detail method set.
        For i = 0 To DataGridView1.ColumnCount - 1
            If DataGridView1.Columns(i).ValueType IsNot Nothing Then
                If DataGridView1.Columns(i).ValueType.Name.ToString.Contains("Int") Then
                    DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###"
                ElseIf DataGridView1.Columns(i).ValueType.Name = "Double" Then
                    DataGridView1.Columns(i).DefaultCellStyle.Format = "###,###,###.##"

                End If
            End If
        Next
        ' Fonts and row height are applied after every rebind so they cover the newly generated
        ' columns.
        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
        DataGridView1.DefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
        DataGridView1.RowTemplate.Height = 30
        For i = 0 To DataGridView1.RowCount - 1
            If NZ(DataGridView1.Item(0, i).Value, 0).ToString.ToUpper = "MERCADO" Or NZ(DataGridView1.Item(0, i).Value, 0).ToString.ToUpper = "MARKET" Then
                DataGridView1.Rows(i).DefaultCellStyle.Font = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
            End If

        Next
        ' While SelectedValue is still a DataRowView and not a key, the title update is skipped,
        ' because the value would be concatenated into the SQL below.
        If TypeOf (Producto.SelectedValue) Is DataRowView Then
            Return
        Else
            ' Index 1 gives the merchandising title; any other index gives the facility title,
            ' followed by the product description.
            Me.Text = Utilities.Market_Name & IIf(ComboBox1.SelectedIndex = 1, IIf(Language = "Spanish", " | Detalle Variable P. Comerciales ", " | Merchandising Summary  |  "), IIf(Language = "Spanish", " |  Detalle Variable Inversión  |  ", " | Facility Summary ")) & QueryView("Select Prod_Desc_txt From PRODS Where REF_PROD=" & Producto.SelectedValue & ";").Rows(0)(0)
        End If

        DataGridView1.ClearSelection()
        DataGridView1.CurrentCell = Nothing

    End Sub
    ''' <summary>
    ''' Captures the whole window and puts the bitmap on the clipboard.
    ''' </summary>
    Private Sub Btn_Copy_Click(sender As Object, e As EventArgs) Handles btn_Copy.Click
        GetFormImage()
        Clipboard.SetDataObject(formImage)
    End Sub
    ''' <summary>
    ''' Copies the on-screen window, including its border and title bar, into formImage with a
    ''' SRCCOPY BitBlt from the form's device context.
    ''' </summary>
    Private Sub GetFormImage()
        Dim formGraphics As Graphics = Me.CreateGraphics
        Dim s As Size
        s = Me.Size
        ' Disposing the earlier capture before replacing it stops repeated copies from piling up
        ' GDI bitmaps.
        If formImage IsNot Nothing Then formImage.Dispose()
        formImage = New Bitmap(s.Width, s.Height, formGraphics)
        Dim memoryImageGraphics As Graphics = Graphics.FromImage(formImage)
        ' GetHdc locks each Graphics until ReleaseHdc, so both handles are released before the
        ' Graphics objects are disposed.
        Dim dc1 As IntPtr = formGraphics.GetHdc
        Dim dc2 As IntPtr = memoryImageGraphics.GetHdc
        Dim width As Integer
        ' width and height are the non-client sizes. Half the horizontal total is one side border,
        ' and the rest of the vertical total is title bar plus top border. For example, a window
        ' 816 by 489 with a client area of 800 by 450 gives wFrame 8 and hTitle 31.
        width = Me.Width - Me.ClientRectangle.Width
        Dim height As Integer
        height = Me.Height - Me.ClientRectangle.Height
        Dim wFrame As Integer
        wFrame = (width \ 2)
        Dim hTitle As Integer
        hTitle = height - wFrame
        ' The negative source offsets reach from the client origin back to the window's top-left
        ' corner, so the copied image starts at the outer frame.
        BitBlt(dc2, 0, 0, Me.ClientRectangle.Width + width, Me.ClientRectangle.Height + height, dc1, -wFrame, -hTitle, &HCC0020)
        formGraphics.ReleaseHdc(dc1)
        memoryImageGraphics.ReleaseHdc(dc2)
        memoryImageGraphics.Dispose()
        formGraphics.Dispose()
    End Sub
    ''' <summary>
    ''' Copies only the client area, starting 55 pixels down in the source and 5 pixels left in the
    ''' destination, into a bitmap smaller than the window by fixed amounts.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        Dim formGraphics As Graphics = Me.CreateGraphics
        Dim s As Size
        s = Me.Size
        formImage = New Bitmap(s.Width - 18, s.Height - 100, formGraphics)
        Dim memoryImageGraphics As Graphics = Graphics.FromImage(formImage)
        Dim dc1 As IntPtr = formGraphics.GetHdc
        Dim dc2 As IntPtr = memoryImageGraphics.GetHdc
        Dim width As Integer
        width = Me.Width - Me.ClientRectangle.Width
        Dim height As Integer
        height = Me.Height - Me.ClientRectangle.Height
        Dim wFrame As Integer
        wFrame = (width \ 2)
        Dim hTitle As Integer
        hTitle = height - wFrame

        BitBlt(dc2, -5, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height, dc1, 0, 55, &HCC0020)
        formGraphics.ReleaseHdc(dc1)
        memoryImageGraphics.ReleaseHdc(dc2)
    End Sub

    ''' <summary>
    ''' GDI BitBlt imported for the screen captures above. Callers pass a raster-operation code and
    ''' ignore the return value.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal _
     nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As _
     Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr,
     ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As _
     Int32) As Long

    ''' <summary>
    ''' Toggling the type-of-operation split rebuilds the grid.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        doIt()
    End Sub

    ''' <summary>
    ''' A new product reruns the current view for that product and updates the title.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Producto.SelectedIndexChanged
        doIt()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked And CheckBox1.Checked Then
            ' The two split options are exclusive. Unchecking CheckBox1 raises its CheckedChanged
            ' event, which refreshes the grid; otherwise CheckBox2 refreshes it here.
            CheckBox1.Checked = False
        Else
            doIt()
        End If

    End Sub
End Class
