''' <summary>
''' Builds price zones by filling PRICE_PZ from the tactic view VVSR_TAC and grouping outlets into
''' zones. Run_PriceAreas empties PRICE_PZ and PRICE_ZONES and seeds one 'SO' row for each selected
''' outlet, plus that outlet's lowest-diff 'PRIM' competitors. It then gives each outlet its own
''' zone or, when overlaps are requested, uses CIASrecursiva to merge outlets that share competitors
''' into connected zones. Create_One_Site_Price_Model rebuilds the rows for a single outlet and
''' gives them a zone number one above the current maximum. Both copy VOL_CHANGE from PRICE_TACTICS
''' and relabel self-competitor rows as 'SO'. All SQL is built by string concatenation, and text
''' values pass through SqlText first.
''' </summary>
Friend Class clsPriceAreas
    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a single-quoted MySQL
    ''' literal, e.g. O'Neil\x becomes O''Neil\\x. CStr is applied directly, so callers wrap DBNull
    ''' values with Class1.NZ first.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        Return CStr(value).Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns True when every step runs; any exception is shown in a message box and False is
    ''' returned, leaving PRICE_PZ as far as the run had got.
    ''' </summary>
    Function Run_PriceAreas(Min_N_KC As Integer, Min_VOL_Change As Integer, _TSPROGRESS As ToolStripProgressBar, Over_laps As Boolean) As Boolean
        Try
            Dim _BR_Def As String
            Dim X As DataTable
            ' Only the first settings row is read; an empty settings table makes Rows(0) throw,
            ' which ends in the Catch.
            X = BD.QueryView("Select CLIENT_NAME1,CLIENT_NAME2,CLIENT_NAME3,CLIENT_NAME4,CLIENT_NAME5 from PRICE_ZONES_SETTINGS;")
            ' The IN list runs up to the highest-numbered non-empty name, and names before it are
            ' kept even when blank, e.g. only NAME1=A and NAME3=C gives ('A' , '' , 'C').
            If Class1.NZ(X.Rows(0).Item(4), "").ToString.Length > 0 Then
                _BR_Def = "('" & SqlText(Class1.NZ(X.Rows(0).Item(0), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(1), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(2), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(3), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(4), "")) & "')"
            ElseIf Class1.NZ(X.Rows(0).Item(3), "").ToString.Length > 0 Then
                _BR_Def = "('" & SqlText(Class1.NZ(X.Rows(0).Item(0), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(1), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(2), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(3), "")) & "')"
            ElseIf Class1.NZ(X.Rows(0).Item(2), "").ToString.Length > 0 Then
                _BR_Def = "('" & SqlText(Class1.NZ(X.Rows(0).Item(0), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(1), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(2), "")) & "')"
            ElseIf Class1.NZ(X.Rows(0).Item(1), "").ToString.Length > 0 Then
                _BR_Def = "('" & SqlText(Class1.NZ(X.Rows(0).Item(0), "")) & "' , '" & SqlText(Class1.NZ(X.Rows(0).Item(1), "")) & "')"
            Else
                ' With no later name set, the list holds just the first name, possibly ''.
                _BR_Def = "('" & SqlText(Class1.NZ(X.Rows(0).Item(0), "")) & "')"
            End If

            'Prepare table

            Dim _massT As String = SqlText(BD.QueryView("Select * From PRICE_ZONES_SETTINGS;").Rows(0)("MASS_TACTIC_NAME"))

            ' The table is created only on the first run; later runs reuse the existing structure.
            BD.QueryInsert("CREATE TABLE IF NOT EXISTS `PRICE_PZ` ( `ID` INT(10) NOT NULL AUTO_INCREMENT, `SORT_ORDER` INT(10) NOT NULL DEFAULT '0', `SO` INT(10) NOT NULL, `Competitor_ID` INT(10) NOT NULL, `Type_Comp` VARCHAR(5) NOT NULL, `CIA_ID` INT(10) NOT NULL, `Ref_Prod` SMALLINT(6) NOT NULL,  `Vol_Change` INT(10) NOT NULL, `Vol_SO_EFFECT` INT(10) NOT NULL, `ZONE_ID` INT(10) NOT NULL, `KC` TINYINT(4) NOT NULL, `ACTIVE` SMALLINT(6) NOT NULL DEFAULT '1', `COMMENTS` VARCHAR(200) NOT NULL DEFAULT '', 	PRIMARY KEY (`ID`) ) COLLATE='utf8_general_ci' ENGINE = InnoDB ROW_FORMAT=DEFAULT")
            ' Both tables are emptied, so each run rebuilds every row from scratch.
            BD.QueryDelete("Delete  From PRICE_PZ;")
            BD.QueryDelete("Delete  From PRICE_ZONES;")
            'Loop each transactional CO  
            Dim _qry As String = " Select VVSR_TAC.TACTIC_ID, VVSR_TAC.BR_NAME, VVSR_TAC.OUTL_ID, VVSR_TAC.OUTL_NAME " &
                                " From VVSR_TAC Inner Join TACTIC on (VVSR_TAC.TACTIC_ID=TACTIC.TACTIC_ID) " &
                                " Where (Ref_Prod=1 ) And (TACTIC.TACTIC_DESC like '%" & _massT & "%' ) And Tac_Type=1 " &
                                " And (Type_Of_Operation<5) Having BR_NAME in " & _BR_Def & ";"

            ' Each result row is one outlet to process; its OUTL_ID drives the inserts below.
            Dim CO_DT As DataTable = BD.queryDataTable(_qry)
            Dim TOP_N_vol As DataTable
            Dim errores As Integer = 0
            Dim Overlaps As Integer = 0
            ' DoEvents lets the progress bar repaint while the loop blocks the UI thread.
            _TSPROGRESS.Maximum = CO_DT.Rows.Count + 1
            Application.DoEvents()
            For row As Integer = 0 To CO_DT.Rows.Count - 1
                _TSPROGRESS.Value = row
                Application.DoEvents()
                ' The seed row lists the outlet as its own SO, CIA_ID and Competitor_ID, which the
                ' final 'SO' relabelling and the overlap self-join both match on.
                Dim _so As Integer = CO_DT.Rows(row).Item("OUTL_ID")
                'Agrega CO al asiento inicial(igual al SO)  
                BD.QueryInsert("INSERT Into PRICE_PZ (`SO` , `CIA_ID`, `Ref_Prod`, `Vol_Change`, `Type_Comp`,	`Competitor_ID` )  Values(" & _so & ",  " & _so & ", 1, 999999,'SO', " & _so & ")")

                'Se insertan las tacticas con impacto al Inicio del SO 
                _qry = "SET @row_number:=0; INSERT Into PRICE_PZ (`SORT_ORDER`, `SO` , `CIA_ID`, `Ref_Prod`, `Vol_Change`, `Type_Comp`,`Competitor_ID` )  " &
                     "Select CONVERT(@row_number:=@row_number+1,SIGNED) AS `row_number`, T1.*  From  ((Select  OUTL_ID AS 'SO', OUTL_ID, Ref_PROD,  diff, 'PRIM', " &
                     " (Select OUTL_ID From VVSR_TAC As O1 Where O1.TAC_TYPE = 1 And O1.Ref_prod=1  And diff>0 And O1.TACTIC_ID=VVSR_TAC.TACTIC_ID) As Afectador" &
                     " From VVSR_TAC Inner Join TACTIC On (VVSR_TAC.TACTIC_ID = TACTIC.TACTIC_ID)  And TACTIC.TACTIC_DESC Like '%" & _massT & "%' " &
                     " Where (OUTL_ID = " & CO_DT.Rows(row).Item("OUTL_ID") & ")" & " And Ref_PROD=1" & " Order by diff" & " LIMIT 10)) as T1"
                BD.QueryInsert(_qry)


                'Primer Nivel
                If errores <> 0 Then
                    _qry = "Select (Select OUTL_ID From VVSR_TAC As O1 Where  O1.TAC_TYPE=1 And O1.Ref_prod=1  And diff > 0 And O1.TACTIC_ID = VVSR_TAC.TACTIC_ID) As Afectador " &
                            " From VVSR_TAC Inner Join TACTIC On (VVSR_TAC.TACTIC_ID = TACTIC.TACTIC_ID)  And TACTIC.TACTIC_DESC Like  '" & _massT & "' " &
                            " Where(OUTL_ID = " & CO_DT.Rows(row).Item("OUTL_ID") & ") " & " And Ref_PROD=1" & " Order by diff " & " LIMIT 10 "
                    TOP_N_vol = BD.queryDataTable(_qry)

                    If TOP_N_vol.Rows.Count > 0 Then
                        ' For each affecting outlet found, up to three of its own lowest-diff rows
                        ' are added as 'SEC'.
                        For icount As Integer = 0 To TOP_N_vol.Rows.Count - 1
                            'Insert Level 1
                            _qry = "INSERT Into PRICE_PZ (`SO` , `CIA_ID`, `Ref_Prod`, `Vol_Change`, `Type_Comp`,	`Competitor_ID` ) " &
                            "Select  OUTL_ID, OUTL_ID, Ref_PROD,  diff, 'SEC', " &
                            " (Select OUTL_ID  From VVSR_TAC As O1 Where O1.TAC_TYPE = 1 And O1.Ref_prod=1  And diff>0 And O1.TACTIC_ID=VVSR_TAC.TACTIC_ID) As Afectador" &
                            " From VVSR_TAC Inner Join TACTIC On (VVSR_TAC.TACTIC_ID = TACTIC.TACTIC_ID)  And TACTIC.TACTIC_DESC Like '" & _massT & "' " &
                                " Where (OUTL_ID = " & TOP_N_vol.Rows(icount).Item("Afectador") & ")" & " And Ref_PROD=1" & " order by diff" & " LIMIT 3"
                            BD.QueryInsert(_qry)

                            Dim Tabla1 As DataTable = BD.queryDataTable("Select * From PRICE_PZ where SO=  ")
                        Next
                    End If
                End If
            Next

            ' Resets and hides the bar once every outlet has been processed.
            _TSPROGRESS.Value = 0
            _TSPROGRESS.Visible = False
            Application.DoEvents()
            'zones
            If Over_laps Then
                ' The self-join pairs every two CIA_IDs that share a competitor, including each
                ' one with itself. For example, outlets 5 and 8 that both list competitor 20 give
                ' (5,5), (5,8), (8,5) and (8,8). The null zoneID column is the working slot that
                ' CIASrecursiva fills.
                Dim dt As DataTable = BD.QueryView("select distinct a.CIA_ID as CIAfrom, b.CIA_ID as CIAto, null as zoneID from PRICE_PZ as a inner join PRICE_PZ as b on (a.Competitor_ID=b.Competitor_ID) order by  a.CIA_ID, b.CIA_ID")
                Dim ZoneID As Integer = 1
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' Only a pair of different outlets starts a new zone, and pairs already
                    ' reached by an earlier walk are skipped. In the example, (5,8) starts zone 1
                    ' and the walk labels every row from 5 and from 8.
                    If IsDBNull(dt.Rows(i).Item("zoneID")) And dt.Rows(i).Item("CIAfrom") <> dt.Rows(i).Item("CIAto") Then
                        'Update Table
                        CIASrecursiva(dt, dt.Rows(i).Item("CIAfrom"), ZoneID)
                        ZoneID += 1
                    End If
                Next
                'properties for CIAs without overlaps
                Dim filas As DataRow() = dt.Select("zoneID is null and CIAfrom= CIAto")
                Dim fila As DataRow
                For Each fila In filas
                    'Update Table
                    CIASrecursiva(dt, fila.Item("CIAfrom"), ZoneID)
                    ZoneID += 1
                Next

                ' Rows are ordered by CIAfrom, so the first row of each outlet's run supplies the
                ' zone written for all of that outlet's PRICE_PZ rows.
                Dim tmpArea As Integer = 0
                For u As Integer = 0 To dt.Rows.Count - 1
                    If dt.Rows(u).Item("CIAfrom") <> tmpArea Then
                        BD.QueryUpdate("Update PRICE_PZ set ZONE_ID=" & dt.Rows(u).Item("zoneID") & " where CIA_ID=" & dt.Rows(u).Item("CIAfrom"))
                        tmpArea = dt.Rows(u).Item("CIAfrom")
                    End If
                Next
            Else
                'Update Table
                BD.QueryUpdate("Update PRICE_PZ set ZONE_ID=SO;")
            End If

            ' Vol_SO_EFFECT is taken from the PRICE_TACTICS row whose CO_ID is the outlet and
            ' whose SO_ID is the competitor; rows without a match are not touched.
            BD.QueryUpdate("Update PRICE_PZ Inner Join PRICE_TACTICS on  (PRICE_PZ.Competitor_ID=PRICE_TACTICS.SO_ID) and (PRICE_TACTICS.CO_ID=PRICE_PZ.SO) Set PRICE_PZ.Vol_SO_EFFECT = PRICE_TACTICS.VOL_CHANGE " &
                           " Where PRICE_TACTICS.Ref_Prod=1;")


            ' Any row in which the outlet lists itself becomes 'SO', including a 'PRIM' row whose
            ' Afectador is the outlet itself.
            BD.QueryUpdate("Update PRICE_PZ  Set PRICE_PZ.Type_Comp = 'SO' " &
             " Where (PRICE_PZ.SO=PRICE_PZ.Competitor_ID) and  Ref_Prod=1;")

            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Depth-first flood fill: every row leaving CIAfrom gets ZONE_ID, then the walk continues from
    ''' that row's CIAto. The null check stops the walk at rows already labelled, so (5,8) and (8,5)
    ''' do not recurse forever. Rows are changed in place, so the caller sees the labels.
    ''' </summary>
    Sub CIASrecursiva(ByRef tb As DataTable, CIAfrom As Integer, ZONE_ID As Integer)
        Dim filas As DataRow() = tb.Select("CIAfrom = " & CIAfrom & "")
        Dim fila As DataRow
        For Each fila In filas
            If IsDBNull(fila.Item("zoneID")) Then
                fila.Item("zoneID") = ZONE_ID
                CIASrecursiva(tb, fila.Item("CIAto"), ZONE_ID)
            End If
        Next
    End Sub



    ''' <summary>
    ''' Only the rows with SO = _BCGID are rebuilt, and Min_N_KC caps the 'PRIM' rows. An exception
    ''' returns False without a message.
    ''' </summary>
    Function Create_One_Site_Price_Model(Min_N_KC As Integer, Min_VOL_Change As Integer, _BCGID As Integer, Over_laps As Boolean) As Boolean
        Try

            ' MASS_TACTIC_NAME is wrapped in % below, so any tactic description containing it
            ' matches.
            Dim _massT As String = SqlText(BD.QueryView("Select * From PRICE_ZONES_SETTINGS;").Rows(0)("MASS_TACTIC_NAME"))
            'Prepare table
            BD.QueryDelete("Delete From PRICE_PZ Where SO=" & _BCGID.ToString)
            'Agrega CO al asiento inicial(igual al SO)  
            BD.QueryInsert("INSERT Into PRICE_PZ (`SO` , `CIA_ID`, `Ref_Prod`, `Vol_Change`, `Type_Comp`,	`Competitor_ID` )  Values(" & _BCGID & ",  " & _BCGID & ", 1, 999999,'SO', " & _BCGID & ")")

            'Se insertan las tacticas con impacto al Inicio del SO 
            Dim _qry As String = "INSERT Into PRICE_PZ (`SO` , `CIA_ID`, `Ref_Prod`, `Vol_Change`, `Type_Comp`,	`Competitor_ID` ) " &
           "Select  OUTL_ID, OUTL_ID, Ref_PROD,  diff, 'PRIM', " &
           " (Select OUTL_ID  From VVSR_TAC As O1 Where O1.TAC_TYPE = 1 And O1.Ref_prod=1  And diff>0 And O1.TACTIC_ID=VVSR_TAC.TACTIC_ID) As Afectador" &
           " From VVSR_TAC Inner Join TACTIC On (VVSR_TAC.TACTIC_ID = TACTIC.TACTIC_ID)  And TACTIC.TACTIC_DESC Like '%" & _massT & "%' " &
            " Where (OUTL_ID = " & _BCGID & ") And Ref_PROD=1 Order by diff " & " LIMIT " & Min_N_KC
            BD.QueryInsert(_qry)

            'Primer Nivel
            'Corre solo para el asiento principal   
            Dim _MaxZone_IDQuery As DataTable = BD.QueryView("SELECT MAX(PRICE_PZ.ZONE_ID) FROM PRICE_PZ")
            ' NZ turns the NULL MAX of an empty table into 0, so the first zone is 1; otherwise, a
            ' maximum of 7 gives 8. The maximum is read after this outlet's old rows were deleted.
            Dim _MaxZone_ID As Integer = Class1.NZ(_MaxZone_IDQuery.Rows(0).Item(0), 0) + 1

            ' Only rows with a PRICE_TACTICS match get the new zone here; the next update sets it
            ' for the outlet's self rows.
            _qry = "Update PRICE_PZ Inner Join PRICE_TACTICS on  (PRICE_PZ.Competitor_ID=PRICE_TACTICS.SO_ID) and (PRICE_TACTICS.CO_ID=PRICE_PZ.SO) Set PRICE_PZ.Vol_SO_EFFECT = PRICE_TACTICS.VOL_CHANGE, " &
                   " Zone_ID=" & _MaxZone_ID & " Where PRICE_TACTICS.Ref_Prod=1 And PRICE_PZ.SO=" & _BCGID.ToString
            BD.QueryUpdate(_qry)

            BD.QueryUpdate("Update PRICE_PZ  Set PRICE_PZ.Type_Comp = 'SO', " &
             " Zone_ID=" & _MaxZone_ID & " Where (PRICE_PZ.SO=PRICE_PZ.Competitor_ID) and  Ref_Prod=1 " &
             " And PRICE_PZ.SO=" & _BCGID.ToString)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
