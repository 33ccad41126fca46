' Exports a DataTable to an Excel sheet, computes the great-circle distance in miles between two
' GPS points, and builds per-brand summary tables by outlet type of operation in MySQL through the
' BD helper. Create_ByTypeOP_Data rebuilds TYPE_OP_DATA and N_OUTLETS_TYPE_OP from VVSR_TAC joined
' to OUTL, one product at a time. Each INSERT text is built in the shared Sql_Strg field and then
' sent. Copy_Datatable_TOExcel and Distance use no module state. Copy_Datatable_TOExcel only needs
' a worksheet object that is already open.
Imports MySql.Data.MySqlClient
Module Ole_Operations

    Public Alphas As Double() = New Double(7) {}
    Public ASF As Double() = New Double(2) {}
    ''' <summary>
    ''' Holds the INSERT statement being built in Create_ByTypeOP_Data; it is overwritten before
    ''' every use, so no value carries from one statement to the next.
    ''' </summary>
    Private Sql_Strg As String
    Private ds As New DataSet()
    Private cmd As New MySqlCommand

    ''' <summary>
    ''' Writes the header and every row with one Value2 assignment of a 2D array. The sheet is late
    ''' bound, so any object exposing Range(...).Value2 is accepted. The block starts at A2, which
    ''' leaves row 1 of the sheet untouched.
    ''' </summary>
    Public Sub Copy_Datatable_TOExcel(ByVal dt As DataTable, ByVal obXlsheet As Object)

        'Create a temp 2D array to hold values in the original datatable
        Dim tempArray As Object(,) = New Object(dt.Rows.Count, dt.Columns.Count - 1) {}
        Dim column_letter As String
        Dim tmpXAlphabet As String
        Dim tmpXLength As Integer
        Dim strCellAddress As String

        'Add column header to cell values
        For x As Integer = 0 To dt.Columns.Count - 1
            ' Array row 0 holds the column names. The array has Rows.Count + 1 rows because a VB
            ' array bound is the last index, not the size.
            tempArray(0, x) = dt.Columns(x).ColumnName
        Next

        'Populate  remaining cell values
        For i As Integer = 0 To dt.Columns.Count - 1
            For j As Integer = 0 To dt.Rows.Count - 1
                ' Data row j goes to array row j + 1, below the header.
                tempArray(j + 1, i) = dt.Rows(j).ItemArray(i)
            Next
        Next

        column_letter = String.Empty
        ' These letters turn the column count into an Excel column name.
        tmpXAlphabet = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        tmpXLength = tmpXAlphabet.Length

        ' With more than 26 columns a first letter is needed. For 30 columns, (29 \ 26) - 1 = 0
        ' gives A, then 29 Mod 26 = 3 adds D, making AD, the 30th column. Only two letters are
        ' built, so names end at ZZ.
        If dt.Columns.Count > tmpXLength Then _
           column_letter =
               tmpXAlphabet.Substring(
                   (dt.Columns.Count - 1) \ tmpXLength - 1, 1)

        column_letter += _
            tmpXAlphabet.Substring(
                (dt.Columns.Count - 1) Mod tmpXLength,
                1)

        'Create the range based on the current dt Size
        strCellAddress = String.Format("A2:{0}{1}",
                                       column_letter,
                                       dt.Rows.Count + 2)


        ' The range ends at row Rows.Count + 2, so, starting at row 2, it spans the header plus
        ' every data row. For example, 3 rows give A2:?5, four sheet rows for the four array rows.
        obXlsheet.Range(strCellAddress).Value2 = tempArray
        ' This clears only the method's ByVal copy; the caller's reference to the sheet is
        ' unaffected.
        obXlsheet = Nothing

    End Sub
    'Calcul de la distance entre deux points GPS
    Public Function Distance(ByVal fr_lon As Double, ByVal fr_lat As Double, ByVal to_lon As Double, ByVal to_lat As Double) As Double

        'Retour en Miles
        Dim dis As Double = 0
        Dim diss As Double = 0
        ' 0.01745329252 is π/180, the degrees-to-radians factor, not π itself.
        Dim pi As Double = 0.01745329252
        ' Identical points return 0 at once. For such points, rounding can push diss just above 1,
        ' where Sqrt(1 - diss * diss) would give NaN.
        If (fr_lon = to_lon) And (fr_lat = to_lat) Then
            Distance = 0
            Exit Function
        End If
        'Convert Decimal degrees to Radians :
        fr_lat *= pi
        ' The arguments are ByVal, so converting them in place leaves the caller's values
        ' unchanged.
        fr_lon *= pi
        to_lat *= pi
        to_lon *= pi
        'Application de la formule :
        diss = Math.Sin(fr_lat) * Math.Sin(to_lat) + Math.Cos(fr_lat) * Math.Cos(to_lat) * Math.Cos(to_lon - fr_lon)
        ' diss is the cosine of the central angle. Atan2 gives the angle between 0 and pi for
        ' either sign of diss, including zero.
        dis = Math.Atan2(Math.Sqrt(1 - diss * diss), diss)
        ' The central angle in radians times the Earth radius in miles (3963) gives the arc length
        ' in miles; an angle of 0.01 gives 39.63.
        dis *= 3963.0
        dis = DORVANEXRound(dis, 5)
        Return dis

    End Function

    ''' <summary>
    ''' For each modeled product, writes per-brand rows whose four value columns hold results for
    ''' outlet Type_Of_Operation 1 to 4, plus a brand total. Only VVSR_TAC rows with CALC_VOL &gt; 0
    ''' and TACTIC_ID = 0 are counted. Both tables are emptied first, so each call rebuilds them
    ''' completely.
    ''' </summary>
    Public Sub Create_ByTypeOP_Data()



        Dim Sql_Sstring As String
        Dim Summary_Variable(20) As String
        Dim Summary_Icon(20) As String
        Dim IX As Integer

        Dim Count_Buyers As Integer
        Dim Market_Volume As Double
        Dim TOTAL_Market_Volume As Long
        Dim Xsegment As Integer
        Dim Field_Name As String = "Type_Of_Operation"

        ' The table is created only when missing, so an existing table keeps its structure and a
        ' column added here would not reach a database that already has it.
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS TYPE_OP_DATA " _
& "(BRAND Char(40), DATA Char(40), " _
& " PRODUCT Integer, " _
& " COCO DOUBLE DEFAULT '0', CODO DOUBLE DEFAULT '0', DODO DOUBLE DEFAULT '0', OTHER DOUBLE DEFAULT '0', " _
& "`BRAND TOTAL` DOUBLE DEFAULT '0')")


        ' Holds outlet counts; the columns named 1 to 4 are the type-of-operation codes.
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS N_OUTLETS_TYPE_OP " _
& "(BRAND Char(40), DATA Char(40), " _
& " PRODUCT Integer, " _
& " `1` DOUBLE DEFAULT '0', `2` DOUBLE DEFAULT '0', `3` DOUBLE DEFAULT '0', `4` DOUBLE DEFAULT '0', " _
& "`BRAND TOTAL` DOUBLE DEFAULT '0')")

        ' Labels written to the Data column. Entries 3 to 11 pair with the same index in
        ' Summary_Variable inside the XXX loop.
        Summary_Icon(0) = "Outlet Share"
        Summary_Icon(1) = "Market Share"
        Summary_Icon(2) = "Market Effectiveness"
        Summary_Icon(3) = "Total Market Volume"
        Summary_Icon(4) = "V1_vol"
        Summary_Icon(5) = "V2_Vol"
        Summary_Icon(6) = "Location Effectiveness"
        Summary_Icon(7) = "Fac_SCR"
        Summary_Icon(8) = "Brand Contribution"
        Summary_Icon(9) = "merch_scr"
        Summary_Icon(10) = "price_scr"
        Summary_Icon(11) = "Operational Effectiveness"

        Cursor.Current = Cursors.WaitCursor

        ' Empties both tables so rows from an earlier run are not mixed with this one.
        BD.QueryUpdate("DELETE FROM TYPE_OP_DATA;")
        BD.QueryUpdate("DELETE FROM N_OUTLETS_TYPE_OP;")

        Xsegment = 4

        ' SQL expressions averaged per brand and type in the XXX loop. Each is pasted into the
        ' query text as is, so it must be valid MySQL over VVSR_TAC columns.
        Summary_Variable(3) = "VVSR_TAC.CALC_VOL"
        Summary_Variable(4) = "VVSR_TAC.CALC_VOL"
        Summary_Variable(5) = "VVSR_TAC.LOC_VOL"
        Summary_Variable(6) = "VVSR_TAC.CALC_VOL/VVSR_TAC.LOC_VOL"
        Summary_Variable(7) = "VVSR_TAC.Fac_SCR"
        ' Both volumes are converted to signed so the difference can go below zero.
        Summary_Variable(8) = "(convert(VVSR_TAC.BRD_VOL , signed) - convert(VVSR_TAC.FL_VOL, signed))"
        Summary_Variable(9) = "VVSR_TAC.Merch_scr"
        Summary_Variable(10) = "VVSR_TAC.Price_scr"
        Summary_Variable(11) = "VVSR_TAC.CALC_VOL/VVSR_TAC.BRD_VOL"
        ' Xsegment sets the product range, Ref_Prod 1 to 4.
        For IX = 1 To Xsegment


            'Verify if Product is modeled using LA_DEMAND
            If BD.QueryView("Select Modeled FROM PRODS Where REF_PROD=" & IX & ";").Rows(0).Item(0) = 1 Then

                Summary_Variable(0) = "100*Count(VVSR.CALC_VOL)/((select count(CALC_VOL) from VVSR where CALC_VOL>0 and Ref_Prod= " & IX & "))"
                Summary_Variable(1) = "100*Sum(VVSR.CALC_VOL)/((select sum(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & IX & "))"
                Summary_Variable(2) = "Avg(VVSR.CALC_VOL)/((select Avg(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & IX & "))"

                Summary_Variable(0) = "If(CALC_VOL>0,1,0)"


                Dim DT As New DataTable


                'Calculate the Outlet Share and Brand Total
                Sql_Sstring = "select  BR_NAME, Ref_Prod , " _
                    & " Sum(a1) as '1', SUM(a2) as '2', SUM(a3) as '3', SUM(a4) as '4', Sum(a5) As `a5`" _
                    & "from (" _
                & "SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, if(CALC_VOL>0,1,0) AS `The Value`, " _
                & "IF(OUTL.Type_Of_Operation IN (1),if(CALC_VOL>0,1,0),Null) AS 'a1',  " _
                & "IF(OUTL.TYPE_OF_OPERATION IN (2),if(CALC_VOL>0,1,0),Null) AS 'a2',  " _
                & "IF(OUTL.Type_Of_Operation IN (3),if(CALC_VOL>0,1,0),Null) AS 'a3',  " _
                & "IF(OUTL.TYPE_OF_OPERATION IN (4),if(CALC_VOL>0,1,0),Null) AS 'a4',  " _
                & "1 AS 'a5'  " _
                & "FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID  " _
                & "Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & IX & " And VVSR_TAC.TACTIC_ID = 0) " _
            & ") as tab2 " _
                & " GROUP BY BR_NAME, Ref_Prod " _
            & " ORDER BY BR_NAME, Ref_Prod;"

                ' Each aN column is 1 only on rows of that type and NULL otherwise, and SUM skips
                ' NULL, so columns '1' to '4' count a brand's outlets per type. a5 is 1 on every
                ' row, so its sum is the brand's total outlet count.
                DT = BD.queryDataTable(Sql_Sstring)
                Dim dr As DataRow

                'Populate the Number of Outlets and Outlet Share rows.
                If DT.Rows.Count > 0 Then

                    For a = 0 To DT.Rows.Count - 1

                        dr = DT.Rows(a)
                        ' Result columns 2 to 5 are types 1 to 4, and NZ turns a type with no
                        ' outlets (a NULL sum) into 0. The brand name is escaped before being
                        ' quoted in the SQL.
                        Sql_Strg = " INSERT INTO N_OUTLETS_TYPE_OP (Brand, Data, Product, `1`,`2`,`3`,`4`,`Brand Total`) VALUES ('" & MySqlHelper.EscapeString(dr.Item(0).ToString()) _
                            & "', 'Number of Outlets', " & IX & " , " & Class1.NZ(dr.Item(2), 0) _
                            & ", " & Class1.NZ(dr.Item(3), 0) _
                            & ", " & Class1.NZ(dr.Item(4), 0) _
                            & ", " & Class1.NZ(dr.Item(5), 0) _
                            & ", " & Class1.NZ(dr.Item("a5"), 0) _
                            & ") "


                        BD.QueryUpdate(Sql_Strg)


                        ' Counts all selling outlets for this product across brands; this is the
                        ' base of the outlet share.
                        Count_Buyers = BD.QueryView("Select Count(Calc_VOL) From VVSR_TAC " _
                                     & "Where CALC_VOL>0 And Ref_Prod=" & IX & " And TACTIC_ID=0").Rows(0).Item(0)

                        ' Guards the division, so with no buyers no Outlet Share row is written.
                        ' For example, 12 type-1 outlets out of 60 buyers gives 20.
                        If Count_Buyers > 0 Then
                            ' Types 1, 2, 3 and 4 go into CODO, COCO, DODO and OTHER in that
                            ' order; every TYPE_OP_DATA insert below uses the same order.
                            Sql_Strg = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " _
                                            & " VALUES ('" & MySqlHelper.EscapeString(dr.Item(0).ToString()) & "', 'Outlet Share', " & IX & " , " _
                                            & 100 * Class1.NZ(dr.Item(2), 0) / Count_Buyers _
                                            & ", " & 100 * Class1.NZ(dr.Item(3), 0) / Count_Buyers _
                                                & ", " & 100 * Class1.NZ(dr.Item(4), 0) / Count_Buyers _
                                                        & ", " & 100 * Class1.NZ(dr.Item(5), 0) / Count_Buyers _
                                                        & ", " & 100 * Class1.NZ(dr.Item("a5") / Count_Buyers, 0) _
                                                        & ") ;"

                            BD.QueryUpdate(Sql_Strg)
                        End If
                    Next
                End If
                ' Market Share and Brand Total
                Sql_Sstring = "select  BR_NAME, Ref_Prod , " _
                    & " Sum(a1) as '1', SUM(a2) as '2', SUM(a3) as '3', SUM(a4) as '4', Sum(a5) As 'Brand total'" _
                    & "from (" _
                & "SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, if(CALC_VOL>0,CALC_VOL,0) AS `The Value`, " _
                & "IF(OUTL.Type_Of_Operation IN (1),if(CALC_VOL>0,CALC_VOL,0),Null) AS 'a1',  " _
                & "IF(OUTL.TYPE_OF_OPERATION IN (2),if(CALC_VOL>0,CALC_VOL,0),Null) AS 'a2',  " _
                & "IF(OUTL.Type_Of_Operation IN (3),if(CALC_VOL>0,CALC_VOL,0),Null) AS 'a3',  " _
                & "IF(OUTL.TYPE_OF_OPERATION IN (4),if(CALC_VOL>0,CALC_VOL,0),Null) AS 'a4',  " _
                & "CALC_VOL AS 'a5'  " _
                & "FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID  " _
                & "Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & IX & " And VVSR_TAC.TACTIC_ID = 0) " _
            & ") as tab2 " _
                & " GROUP BY BR_NAME, Ref_Prod " _
            & " ORDER BY BR_NAME, Ref_Prod;"

                ' Same shape as the count query, but each aN carries CALC_VOL, so the sums are the
                ' brand's volume per type and a5 is the brand's whole volume.
                DT = BD.queryDataTable(Sql_Sstring)

                'Populate the Market Share rows.


                TOTAL_Market_Volume = BD.QueryView("Select sum(Calc_VOL) From VVSR_TAC " _
                             & "Where CALC_VOL>0 And Ref_Prod=" & IX & " And TACTIC_ID=0").Rows(0).Item(0)

                For a = 0 To DT.Rows.Count - 1

                    dr = DT.Rows(a)
                    ' Market share is the brand's type volume as a percentage of the product's
                    ' total volume; 250 out of 1000 gives 25.
                    If TOTAL_Market_Volume > 0 Then
                        Sql_Strg = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " _
                                    & " VALUES ('" & MySqlHelper.EscapeString(dr.Item(0).ToString()) & "', 'Market Share', " & IX & " , " _
                                    & 100 * Class1.NZ(dr.Item("1"), 0) / TOTAL_Market_Volume _
                                    & ", " & 100 * Class1.NZ(dr.Item("2"), 0) / TOTAL_Market_Volume _
                                        & ", " & 100 * Class1.NZ(dr.Item("3"), 0) / TOTAL_Market_Volume _
                                                & ", " & 100 * Class1.NZ(dr.Item("4"), 0) / TOTAL_Market_Volume _
                                                & ", " & 100 * Class1.NZ(dr.Item("Brand total") / TOTAL_Market_Volume, 0) _
                                        & ") ;"

                        BD.QueryUpdate(Sql_Strg)
                    End If
                Next

                ' Walks indices 3 to 11 of Summary_Variable and Summary_Icon, writing one labelled
                ' row per brand for each.
                For XXX = 3 To 11


                    DT.Rows.Clear()
                    DT.Columns.Clear()


                    ' Each Summary_Variable expression is inserted into the SQL as-is. The
                    ' averages are not rounded, so the ratio rows (6 and 11) keep values such as
                    ' 0.63.
                    Sql_Sstring = "Select  BR_NAME, Ref_Prod , " _
                                & " AVG(a1) as '1', AVG(a2) as '2', AVG(a3) as '3', AVG(a4) as '4', AVG(Brand_Total) As 'Brand Total' " _
                                & "from ( " _
                                 & " SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, " & Summary_Variable(XXX) & " AS `The Value`,     " _
                                  & " IF(OUTL.Type_Of_Operation IN (1)," & Summary_Variable(XXX) & ",Null) AS 'a1',     " _
                                  & " IF(OUTL.TYPE_OF_OPERATION IN (2)," & Summary_Variable(XXX) & ",Null) AS 'a2',     " _
                                  & " IF(OUTL.Type_Of_Operation IN (3)," & Summary_Variable(XXX) & ",Null) AS 'a3',     " _
                                  & " IF(OUTL.TYPE_OF_OPERATION IN (4)," & Summary_Variable(XXX) & ",Null) AS 'a4',   " _
                                 & Summary_Variable(XXX) & " AS 'Brand_Total'    " _
                                 & " FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID                  " _
                                 & " Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & IX & " And VVSR_TAC.TACTIC_ID = 0)" _
                                    & " ) as tab2  " _
                                    & " GROUP BY BR_NAME, Ref_Prod  " _
                                     & " ORDER BY BR_NAME, Ref_Prod;"

                    ' AVG skips the NULLs placed for other types, so each column is the mean over
                    ' that type's outlets only. A type where the brand has no outlets yields NULL,
                    ' which NZ stores as 0.
                    DT = BD.queryDataTable(Sql_Sstring)
                    'Populate the summary rows.


                    If DT.Rows.Count > 0 Then

                        For a = 0 To DT.Rows.Count - 1

                            dr = DT.Rows(a)
                            Sql_Strg = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " _
                                        & " VALUES ('" & MySqlHelper.EscapeString(dr.Item(0).ToString()) & "', '" & Summary_Icon(XXX) & "', " & IX & " , " _
                                        & Class1.NZ(dr.Item(2), 0) _
                                        & ", " & Class1.NZ(dr.Item(3), 0) _
                                            & ", " & Class1.NZ(dr.Item(4), 0) _
                                            & ", " & Class1.NZ(dr.Item(5), 0) _
                                            & ", " & Class1.NZ(dr.Item("Brand Total"), 0) _
                                        & ") ;"

                            BD.QueryUpdate(Sql_Strg)

                            ' Only after the Total Market Volume row (index 3, the plain CALC_VOL
                            ' average) does a Market Effectiveness row follow for the same brand.
                            If XXX = 3 Then

                                ' Average CALC_VOL over all brands of this product; the brand's
                                ' per-type averages are divided by it.
                                Market_Volume = BD.QueryView("Select Avg(Calc_VOL) From VVSR_TAC " _
                                            & "Where CALC_VOL>0 And Ref_Prod=" & IX & " And TACTIC_ID=0").Rows(0).Item(0)

                                ' The ratio to the market average is rounded to 2 places; a type
                                ' average of 150 against a market average of 100 gives 1.5.
                                Sql_Strg = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " _
                                        & " VALUES ('" & MySqlHelper.EscapeString(dr.Item(0).ToString()) & "', 'Market Effectiveness', " & IX & " , " _
                                        & Math.Round(Class1.NZ(dr.Item(2), 0) / Market_Volume, 2) _
                                        & ", " & Math.Round(Class1.NZ(dr.Item(3), 0) / Market_Volume, 2) _
                                            & ", " & Math.Round(Class1.NZ(dr.Item(4), 0) / Market_Volume, 2) _
                                            & ", " & Math.Round(Class1.NZ(dr.Item(5), 0) / Market_Volume, 2) _
                                            & ", " & Math.Round(Class1.NZ(dr.Item("Brand Total") / Market_Volume, 0), 2) _
                                        & ") ;"

                                BD.QueryUpdate(Sql_Strg)
                            End If
                        Next


                    End If

                Next XXX

            End If
        Next IX

        ' This message is shown even when no product was modeled, since nothing above stops the
        ' loop.
        MsgBox("All Tables have been populated successfully. Thanks for your patience")


        Cursor.Current = Cursors.Default


    End Sub


End Module
