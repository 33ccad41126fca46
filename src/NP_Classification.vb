' On load, the form applies its skin, computes a market average of per-outlet volume for one
' tactic, then uses that average to classify each outlet and binds the result to the grid. The
' average is carried between the two queries as text in a text box, so the first query must run
' before the second. Column names from the second query are then used for header renames and
' summary definitions.
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Grouping
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms.Grid.Grouping

Public Class NP_Classification
    Dim filter As GridOffice2007Filter
    Private Sub frm_TacticReportSyncNew_Load(sender As Object, e As EventArgs) Handles Me.Load
        DORVANEX_SKIN.DORVANEX_background(Me, "")



        GridDataBoundGrid1.DataSource = Nothing

        ' Both queries concatenate this text as the tactic filter, so it must hold a bare number.
        TS_TXT_TAC_ID.Text = "0"

        ' The inner query sums positive CALC_VOL per outlet for ref products 1 or 2, and the outer
        ' query rounds the mean of those sums; outlet sums of 100 and 150 give 125.
        Dim sql As String = "Select  Round(avg(sum1)) " &
           "FROM   " &
           "(Select  OUTL_ID, sum(CALC_VOL) as sum1 " &
           " From VVSR_TAC Where CALC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2)And TACTIC_ID= " & TS_TXT_TAC_ID.Text & " GROUP BY OUTL_ID) As tab1 ;"
        ' This text is pasted into the next query as a number literal (or NULL when no average) and divisor.
        Dim mktAvg As Object = BD.QueryView(sql).Rows(0).Item(0)
        TS_TX_MKT_AVG.Text = If(IsDBNull(mktAvg), "NULL", Convert.ToString(mktAvg))


        ' CASE keeps the first true branch. With an average of 125, Actual 160 and LOC 120 give
        ' 160/120 = 1.33 > 1.19, so FS. Actual 50 and LOC 60 give 0.83, then 0.48, then 0.4, so
        ' TE.
        sql = " Select OUTL_ID, OUTL_NAME, SUM(CALC_AFT_CIERRE) As Actual, SUM(CALC_AFT_CIERRE)-" & TS_TX_MKT_AVG.Text & " As 'Act Gap', Round(SUM(CALC_AFT_CIERRE)/" & TS_TX_MKT_AVG.Text & ",2) As '% Gap', SUM(LOC_Vol) AS LOC, SUM(OPER_VOL) AS Oper, SUM(CALC_AFT_CIERRE)-SUM(LOC_Vol) AS 'Loc Gap', Round(SUM(CALC_AFT_CIERRE)/SUM(LOC_Vol),2) AS '% Loc Gap', CASE " &
            " WHEN (SUM(CALC_AFT_CIERRE)/SUM(LOC_Vol))>1.19 THEN 'FS'" &
            " When SUM(LOC_Vol)/" & TS_TX_MKT_AVG.Text & ">1.19 THEN 'POT FS'" &
            " WHEN SUM(CALC_AFT_CIERRE)/" & TS_TX_MKT_AVG.Text & "<.5 AND SUM(LOC_Vol)/" & TS_TX_MKT_AVG.Text & "<.5  THEN 'TE' " &
            " ELSE 'AVG' END AS Class " &
            "FROM VVSR_TAC WHERE BR_NAME='PUMA' AND (REF_PROD=1 OR REF_PROD=2) And TACTIC_ID=" & TS_TXT_TAC_ID.Text & " GROUP BY OUTL_ID;"

        Dim dataTable2 As DataTable = BD.queryDataTable(sql)
        GridDataBoundGrid1.DataSource = dataTable2

        ' These lookups depend on the aliases produced by the query above.
        GridDataBoundGrid1.Binder.InternalColumns.Item("OUTL_ID").HeaderText = "DORVANEX ID"
        GridDataBoundGrid1.Binder.InternalColumns.Item("OUTL_NAME").HeaderText = "SITE NAME"


        ' Adding Summary Columns
        Dim summaryCol1 As New GridSummaryColumnDescriptor("ACTUAL", SummaryType.DoubleAggregate, "Loc Vol", "{Sum:##,###}")
        summaryCol1.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center

        Dim summaryCol2 As New GridSummaryColumnDescriptor("LOC", SummaryType.DoubleAggregate, "Calc Vol", "{Sum:##,###}")
        summaryCol2.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center

        ' Each summary sums its column and formats it with thousands separators.
        Dim summaryCol4 As New GridSummaryColumnDescriptor("Act Gap", SummaryType.DoubleAggregate, "Diff", "{Sum:##,###}")
        summaryCol4.Appearance.AnyCell.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center

        Dim summaryRowDesc As New GridSummaryRowDescriptor()
        summaryRowDesc.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {summaryCol1, summaryCol2, summaryCol4})
        summaryRowDesc.Appearance.AnySummaryCell.Interior = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(162, Byte), Integer)))

    End Sub


End Class
