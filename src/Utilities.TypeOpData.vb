' Rebuilds two MySQL report tables that split each brand's sales for one product by the outlet's
' Type_Of_Operation, codes 1 to 4. It creates the tables if needed and empties them. It then reads
' VVSR_TAC joined to OUTL, keeping only rows with CALC_VOL above 0 and TACTIC_ID 0. For every
' brand it writes outlet counts to N_OUTLETS_TYPE_OP, then outlet shares and one row per averaged
' metric to TYPE_OP_DATA. The first metric pass also adds Market Share and Market Effectiveness
' rows. The import supplies MySqlHelper.EscapeString, which quotes brand names inside the
' concatenated SQL.
Imports MySql.Data.MySqlClient

Partial Public Module Utilities

#Region "OPERATIONAL EFFECTIVENESS STARTS HERE"
    Public Sub Create_ByTypeOP_Data()
        ' Start by adding the fields to the Onstrade DataBase
        Dim sql As String
        Dim value(20) As String
        Dim sqlValue(20) As String

        Dim j, L As Integer
        Dim field_name As String = "Type_Of_Operation"

        ' Tables names
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS TYPE_OP_DATA (BRAND Char(40), DATA Char(40),  PRODUCT Integer,  COCO DOUBLE, CODO DOUBLE, DODO DOUBLE, OTHER DOUBLE, " & "`BRAND TOTAL` DOUBLE)")
        ' The numbered columns `1` to `4` hold counts for operation types 1 to 4, while
        ' TYPE_OP_DATA keeps the same four slots under named columns.
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS N_OUTLETS_TYPE_OP (BRAND Char(40), DATA Char(40),  PRODUCT Integer,  `1` DOUBLE, `2` DOUBLE, `3` DOUBLE, `4` DOUBLE, " & "`BRAND TOTAL` DOUBLE)")

        'Variables Names--------------------------------------------------------------------
        value(0) = "Outlet Share"           ' OUTLETS
        value(1) = "Market Share"           ' MARKET SHARE
        value(2) = "Market Effectiveness"   ' MARKET EFFECTIVENESS
        value(3) = "Total Market Volume"    ' TOTAL MARKET VOLUME
        value(4) = "V1_vol"
        value(5) = "V2_Vol"
        value(6) = "Location Effectiveness"
        value(7) = "Fac_SCR"
        value(8) = "Brand Contribution"
        value(9) = "merch_scr"
        value(10) = "price_scr"
        value(11) = "Operational Effectiveness"
        ' End variables Names-----------------------------------------------------------------

        ' Begin Math Formulas
        Cursor.Current = Cursors.WaitCursor
        ' Neither table has a key, so a rerun without these deletes would append a second copy of
        ' every row.
        BD.QueryUpdate("DELETE FROM TYPE_OP_DATA;")
        BD.QueryUpdate("DELETE FROM N_OUTLETS_TYPE_OP;")

        ' The product loop below runs only for Ref_Prod 1, and j is concatenated straight into
        ' each query as that product number.
        Dim Totders As Integer = 1

        '----------------------------------------------------------------------------
        sqlValue(3) = "VVSR_TAC.CALC_VOL"
        ' Each expression here is evaluated per outlet row, then averaged per brand and type in
        ' the L loop, with value(L) as its label; entries 3 and 4 are the same expression, so
        ' identical averages appear under two labels.
        sqlValue(4) = "VVSR_TAC.CALC_VOL"
        sqlValue(5) = "VVSR_TAC.LOC_VOL"
        sqlValue(6) = "VVSR_TAC.CALC_VOL/VVSR_TAC.LOC_VOL"
        sqlValue(7) = "VVSR_TAC.Fac_SCR"
        ' Both volumes are converted to signed integers before subtracting, so the difference may
        ' be negative.
        sqlValue(8) = "(convert(VVSR_TAC.BRD_VOL , signed) - convert(VVSR_TAC.FL_VOL, signed))"
        sqlValue(9) = "VVSR_TAC.Merch_scr"
        sqlValue(10) = "VVSR_TAC.Price_scr"
        sqlValue(11) = "VVSR_TAC.CALC_VOL/VVSR_TAC.BRD_VOL"
        '----------------------------------------------------------------------------

        For j = 1 To Totders
            sqlValue(0) = "100*Count(VVSR.CALC_VOL)/((select count(CALC_VOL) from VVSR where CALC_VOL>0 and Ref_Prod= " & j & "))"           ' OUTLETS
            sqlValue(1) = "100*Sum(VVSR.CALC_VOL)/((select sum(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & j & "))"           ' MARKET SHARE
            sqlValue(2) = "Avg(VVSR.CALC_VOL)/((select Avg(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & j & "))"       ' SOM EFECTIVENESS

            ' Data Select
            sqlValue(0) = "If(CALC_VOL>0,1,0)"           ' OUTLETS

            ' First Part of the Variables
            Dim dta As New DataTable
            Dim row As DataRow
            ' The inner query gives each selling outlet 1 in the column of its operation type and
            ' NULL in the others, so the outer SUMs count the brand's outlets per type; an outlet
            ' with another type code counts only in Total.
            sql = "select " & " " &
            "BR_NAME, Ref_Prod ,  Sum(a1) as '1', SUM(a2) as '2', SUM(a3) as '3', SUM(a4) as '4', SUM(`The Value`) as 'Total' " &
            "from " &
            "(" &
            "SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, if(CALC_VOL>0,1,0) AS `The Value`, " &
            "IF(OUTL.Type_Of_Operation IN (1),if(CALC_VOL>0,1,0),Null) AS 'a1', " &
            " IF(OUTL.TYPE_OF_OPERATION IN (2),if(CALC_VOL>0,1,0),Null) AS 'a2', " &
            " IF(OUTL.Type_Of_Operation IN (3),if(CALC_VOL>0,1,0),Null) AS 'a3', " &
            " IF(OUTL.TYPE_OF_OPERATION IN (4),if(CALC_VOL>0,1,0),Null) AS 'a4' " &
            " FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
            " Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & j & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2 " &
            " GROUP BY BR_NAME, Ref_Prod " &
            " ORDER BY BR_NAME, Ref_Prod;"
            dta = BD.queryDataTable(sql)
            If dta.Rows.Count > 0 Then
                ' Insert the Actual values inot the MySQL table
                For N = 0 To dta.Rows.Count - 1
                    ' Items 2 to 5 are the per-type counts and item 6 is Total; the Number of
                    ' Outlets row leaves Brand Total unset.
                    row = dta.Rows(N)

                    ' Insert Data in the table
                    sql = " INSERT INTO N_OUTLETS_TYPE_OP (Brand, Data, Product, `1`,`2`,`3`,`4`) " &
                    "VALUES ('" & MySqlHelper.EscapeString(row.Item(0).ToString()) & "', 'Number of Outlets', " & j & " , " & NZ(row.Item(2), 0) & ", " & NZ(row.Item(3), 0) & ", " & NZ(row.Item(4), 0) & ", " & NZ(row.Item(5), 0) & ") "
                    BD.QueryUpdate(sql)
                    ' End Insert data. Next part
                    Dim LpBase As Integer
                    ' A brand row comes from at least one selling outlet, so this market-wide
                    ' count is at least 1 here; it is the same for every brand but is queried
                    ' again for each one.
                    LpBase = CInt(BD.QueryView("Select Count(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & j & " And TACTIC_ID=0").Rows(0).Item(0))
                    If LpBase > 0 Then
                        ' Listing CODO first stores type 1 in CODO, type 2 in COCO, type 3 in DODO
                        ' and type 4 in OTHER. For example, 30 of 120 selling outlets gives 0.25.
                        ' Str writes a period as the decimal separator whatever the culture.
                        sql = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " &
                        " VALUES ('" & MySqlHelper.EscapeString(row.Item(0).ToString()) & "', 'Outlet Share', " & j & " , " &
                        Str(NZ(row.Item(2), 0) / LpBase) & ", " & Str(NZ(row.Item(3), 0) / LpBase) & ", " & Str(NZ(row.Item(4), 0) / LpBase) & ", " & Str(NZ(row.Item(5), 0) / LpBase) & ", " & Str(NZ(row.Item(6), 0) / LpBase) & ") ;"
                        BD.QueryUpdate(sql)
                    End If

                Next N
            End If
            ' Each pass writes one row per brand labelled value(L) for the expression sqlValue(L).
            For L = 3 To 11
                dta.Rows.Clear()
                dta.Columns.Clear()
                ' AVG skips NULLs, so each type column averages only that type's outlets. Round
                ' with no digits stores whole numbers, so an average of 2.6 becomes 3 and 0.4
                ' becomes 0.
                sql = "Select " &
                " BR_NAME, Ref_Prod ,  Round(AVG(a1)) as '1', Round(AVG(a2)) as '2', Round(AVG(a3)) as '3', Round(AVG(a4)) as '4', Round(AVG(`The Value`)) as 'Total' " &
                " from ( " &
                " SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, " & sqlValue(L) & " AS `The Value`, " &
                "     IF(OUTL.Type_Of_Operation IN (1)," & sqlValue(L) & ",Null) AS 'a1', " &
                "     IF(OUTL.TYPE_OF_OPERATION IN (2)," & sqlValue(L) & ",Null) AS 'a2', " &
                "     IF(OUTL.Type_Of_Operation IN (3)," & sqlValue(L) & ",Null) AS 'a3', " &
                "     IF(OUTL.TYPE_OF_OPERATION IN (4)," & sqlValue(L) & ",Null) AS 'a4' " &
                "    FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                "                 Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & j & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2 " &
                "  GROUP BY BR_NAME, Ref_Prod " &
                "  ORDER BY BR_NAME, Ref_Prod;"
                dta = BD.queryDataTable(sql)
                If dta.Rows.Count > 0 Then
                    For N = 0 To dta.Rows.Count - 1
                        row = dta.Rows(N)
                        ' The same CODO, COCO, DODO, OTHER order maps types 1 to 4 as in the
                        ' Outlet Share row, with the rounded Total going to Brand Total.
                        sql = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " &
                       " VALUES ('" & MySqlHelper.EscapeString(row.Item(0).ToString()) & "', '" & value(L) & "', " & j & " , " & NZ(row.Item(2), 0) & ", " & NZ(row.Item(3), 0) & ", " & NZ(row.Item(4), 0) & ", " & NZ(row.Item(5), 0) & ", " & NZ(row.Item(6), 0) & ") ;"
                        BD.QueryUpdate(sql)

                        ' The first pass also adds Market Share and Market Effectiveness rows
                        ' for the same brand; Market Effectiveness divides its averaged volumes.
                        If L = 3 Then
                            ' Begin the add Market Share
                            Dim LpBase As Double
                            ' A brand row exists only when some selling outlet exists, so this
                            ' total volume is above 0 here. The share is the brand's volume in
                            ' each type over it, as a fraction: 300 of 1200 gives 0.25.
                            LpBase = CDbl(BD.QueryView("Select Sum(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & j & " And TACTIC_ID=0").Rows(0).Item(0))
                            ' The brand name is bound as @p1 rather than concatenated. A type with
                            ' no selling outlet for this brand sums to NULL, and vol(0) to vol(4)
                            ' line up with types 1 to 4 and the brand total.
                            Dim vol As DataRow = QueryParams("Select Sum(IF(OUTL.Type_Of_Operation IN (1),CALC_VOL,Null)), Sum(IF(OUTL.TYPE_OF_OPERATION IN (2),CALC_VOL,Null)), Sum(IF(OUTL.Type_Of_Operation IN (3),CALC_VOL,Null)), Sum(IF(OUTL.TYPE_OF_OPERATION IN (4),CALC_VOL,Null)), Sum(CALC_VOL) " &
                            " FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID Where VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = @p0 And VVSR_TAC.TACTIC_ID = 0 And VVSR_TAC.BR_NAME = @p1", j, row.Item(0)).Rows(0)
                            sql = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " &
                        " VALUES ('" & MySqlHelper.EscapeString(row.Item(0).ToString()) & "', 'Market Share', " & j & " , " &
                        Str(NZ(vol(0), 0) / LpBase) & ", " & Str(NZ(vol(1), 0) / LpBase) & ", " & Str(NZ(vol(2), 0) / LpBase) & ", " & Str(NZ(vol(3), 0) / LpBase) & ", " & Str(NZ(vol(4), 0) / LpBase) & ") ;"
                            BD.QueryUpdate(sql)
                            ' Begin the add SOM EFF
                            Dim LpBase2 As Integer
                            ' CInt rounds the market-wide average volume to a whole number, and
                            ' halves go to the even neighbour. For example, a brand's rounded
                            ' type-1 average of 150 over a market average of 100.4, taken as 100,
                            ' gives 1.5.
                            LpBase2 = CInt(BD.QueryView("Select Avg(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & j & " And TACTIC_ID=0").Rows(0).Item(0))
                            sql = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " &
                        " VALUES ('" & MySqlHelper.EscapeString(row.Item(0).ToString()) & "', 'Market Effectiveness', " & j & " , " &
                        Str(NZ(row.Item(2), 0) / LpBase2) & ", " & Str(NZ(row.Item(3), 0) / LpBase2) & ", " & Str(NZ(row.Item(4), 0) / LpBase2) & ", " & Str(NZ(row.Item(5), 0) / LpBase2) & ", " & Str(NZ(row.Item(6), 0) / LpBase2) & ") ;"
                            BD.QueryUpdate(sql)
                        End If

                    Next N
                End If
            Next L
        Next j

        ' The wait cursor stays on until this box is dismissed, since it is reset only on the next
        ' line.
        MsgBox("All Tables have been populated successfully. Thanks for your patience")
        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Module
