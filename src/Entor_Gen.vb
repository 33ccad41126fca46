' Shows a trade-area grid for one outlet. The caller passes the outlet id through iniID, and
' Populate_Grid then runs on load, on a view or product change, and on a button click.
' Populate_Grid rebuilds the LatLon_Reference table with the outlets linked to that outlet and
' their distances. It then picks one SQL query by view index and product, keeps the rows within
' the configured distance, and appends a computed averages row. Cells are coloured against their
' left neighbour or against that averages row, and addSeparadorMiles translates headers and sets
' number formats. IndiceI remembers the view last loaded, so the header-click handler can redo
' numbering and colouring after a sort, finding the averages row through FilaPromedios.
Imports System.Data.Odbc
Imports System.Globalization

Public Class Entor_Gen
    Inherits ZALLALIA.frmDORVANEXParent


    Dim theDataSet As DataSet = New DataSet
    Dim Sql_Strg As String

    ''' <summary>
    ''' Outlet whose trade area is shown. It is set through iniID and read by Populate_Grid for the
    ''' title, the outlet lookup and the LatLon_Reference inserts. It stays 0 if iniID is never
    ''' called.
    ''' </summary>
    Dim myOutlID As Integer = 0
    ''' <summary>
    ''' Index of the Entornos view last loaded by Populate_Grid. The header-click handler uses it to
    ''' pick its colouring rules, so it must describe the columns now in the grid.
    ''' </summary>
    Dim IndiceI As Integer

    ''' <summary>
    ''' Call this before the form is shown, because the Load handler already runs Populate_Grid with
    ''' myOutlID.
    ''' </summary>
    Public Sub iniID(ByVal ID As Integer)

        myOutlID = ID

    End Sub

    ''' <summary>
    ''' Prepares the grid, fills both combo boxes and loads the first view. Any exception, for
    ''' example from selecting index 0 in an empty product list, is shown in a message box.
    ''' </summary>
    Public Sub Informes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        Try

            ' AllowUserToAddRows is off, so there is no new-row placeholder and the last grid row
            ' is the averages row appended by Populate_Grid. Its colouring loops count on that.
            With DataGridView1
                .AutoResizeColumns()

                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersHeight = 40
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .AllowUserToAddRows = False
                .RowHeadersVisible = False
                .ScrollBars = ScrollBars.Both
                .BorderStyle = Windows.Forms.BorderStyle.Fixed3D
                .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(211, 222, 229))
            End With

            ' Only products with Modeled=1 are offered. Producto.SelectedValue is later used as
            ' the product index into the query array, so it must lie in 0 to 4.
            Call Utilities.FillComboBox(Producto, BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS Where Modeled=1;"), False, "")
            ' Selecting an item raises SelectedValueChanged, and its handler only loads the grid
            ' if Entornos already has a selection.
            Producto.SelectedIndex = 0

            ' Item positions are the view indexes used as the first index of the query array: 0
            ' general, 1 facilities, 2 location, 3 price, 4 merchandising. Only models LAGAS and
            ' NAGAS get views 1 to 4; every other model sees General alone.
            With Entornos.Items
                .Clear()
                .Add("General")
                If Model = "LAGAS" Or Model = "NAGAS" Then
                    ' Language only switches between Spanish and English labels; positions are the
                    ' same in both lists, so the view indexes do not change.
                    If Language = "SPANISH" Then

                        .Add("Inversión")
                        .Add("Ubicación")
                        .Add("Precio")
                        .Add("P. Comerciales")
                    Else

                        .Add("Facility")
                        .Add("Location")
                        .Add("Price")
                        .Add("Merch.")

                    End If
                End If


            End With
            ' Clear left the index at -1, so this change raises SelectedIndexChanged and its
            ' handler loads the grid once. The explicit call below then loads it a second time.
            Entornos.SelectedIndex = 0


            If Not Entornos.SelectedIndex = -1 Then
                Call Populate_Grid(Entornos.SelectedIndex, Producto.SelectedValue)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Builds and shows one view. Indice is the Entornos position and LAPROd the product value, and
    ''' together they index Sql. The steps must run in order: read the distance setting, refill
    ''' LatLon_Reference, build the queries, add the averages row, bind, colour, then format. Every
    ''' query joins LatLon_Reference, and the colouring reads the averages row. Settings are reread
    ''' on each call.
    ''' </summary>
    Public Sub Populate_Grid(ByVal Indice As Integer, ByVal LAPROd As Integer)
        ' Rows are views 0 to 5 and columns products 0 to 4. Views 0 and 2 get one query, placed
        ' at the selected product's column. Views 1, 3 and 4 have one query per product 1 to 4.
        Dim Sql(5, 4) As String
        Dim Distancia As Single

        ' With unit KM the setting is divided by 1.609344 to give miles, so 8 km becomes about
        ' 4.97. Any other unit is used as stored. The same limit filters every query below.
        If My.Settings.TA_UNIT = "KM" Then
            Distancia = My.Settings.TA_Distance / 1.609344
        Else
            Distancia = My.Settings.TA_Distance
        End If


        ' The title shows the outlet id, the product text and the limit rounded to two places, for
        ' example 4.97 Ml.
        Me.Text = "Trade Area - EDS: " & myOutlID & " - " & Producto.Text & "  " & LA_DEMAND.DORVANEXRound(Distancia, 2) & " Ml."

        Dim db As New DataTable
        ' Only whether a row exists matters here: it decides whether LatLon_Reference is rebuilt.
        db = BD.queryDataTable("Select * from OUTL where OUTL_ID =" & myOutlID & ";")

        Cursor.Current = Cursors.WaitCursor

        ' The averages table is emptied on every call, whether or not the outlet row exists.
        Call BD.QueryDelete("Delete  from `Trade Area Averages`;")
        If db.Rows.Count > 0 Then
            Dim DB_Row As DataRow = db.Rows(0)

            ' LatLon_Reference is emptied and refilled only when the outlet row was found;
            ' otherwise the view queries read the rows it already holds.
            Call BD.QueryUpdate("Delete  from LatLon_Reference;")
            ' Each insert copies one row per source row whose FR_OUTL_ID is this outlet and
            ' tactic_Id is 0. It takes the destination outlet id and one distance column, GM when
            ' TA_Source is 1 and ATCF otherwise. Latitude and longitude are left null.
            If My.Settings.TA_Source = 1 Then

                ' The VVSR join keeps only destinations that have a VVSR row for the selected
                ' product with tactic 0.
                Call BD.QueryUpdate(" insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM, distance) (select TO_OUTL_ID,NULL,NULL,GM from CR inner join VVSR on (CR.TO_OUTL_ID=VVSR.OUTL_ID and VVSR.ref_prod=" & Producto.SelectedValue & " and VVSR.TACTIC_ID=0) where FR_OUTL_ID=" & myOutlID & " and CR.tactic_Id=0 order by  CR.CONV_RATE )")

            Else
                If Model = "LAGAS" Or Model = "NAGAS" Then
                    Call BD.QueryUpdate(" insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM, distance) (select TO_OUTL_ID,NULL,NULL,ATCF from CR inner join VVSR on (CR.TO_OUTL_ID=VVSR.OUTL_ID and VVSR.ref_prod=" & Producto.SelectedValue & " and VVSR.TACTIC_ID=0) where FR_OUTL_ID=" & myOutlID & " and CR.tactic_Id=0 order by  CR.CONV_RATE )")
                Else
                    ' For other models the join goes to OUTL instead, so destinations are not
                    ' filtered by product at this step. The view queries apply the product filter.
                    Call BD.QueryUpdate(" insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM, distance) (select TO_OUTL_ID,NULL,NULL,ATCF from CR inner join OUTL on (CR.TO_OUTL_ID=OUTL.OUTL_ID) where FR_OUTL_ID=" & myOutlID & " and CR.tactic_Id=0 order by  CR.CONV_RATE )")

                End If

            End If

            Dim Contador As Integer = 0
        End If
        db.Dispose()
        db = Nothing
        ' For model JPCST the general view also lists product 2 rows. With product 1 selected the
        ' filter reads Ref_Prod=1 Or Ref_Prod=2, inside its own parentheses, so the distance test
        ' still applies to both.
        Dim Ref_prods As String = ""
        If Model = "JPCST" Then Ref_prods = " Or VVSR.Ref_Prod=2"
        ' General view: volumes, scores and distance for every outlet within the limit, nearest
        ' first. A product value above 4 raises IndexOutOfRangeException on this assignment, and
        ' the calling handler shows it. The column positions are what the view 0 colouring
        ' addresses by number: Vol Loc at 5 through Vol Actual at 10, scores 11 to 19, Dist at 20.
        Sql(0, Producto.SelectedValue) = "SELECT 1 as Row, VVSR.OUTL_ID as `STORE ID`, " &
                                        " VVSR.BR_Name AS `Brand`," &
                                        " VVSR.OUTL_NAME AS Name, " &
                                        " PRODS.Abreviacion AS Prod," &
                                        " VVSR.LOC_Vol AS `Vol Loc`," &
                                        " VVSR.FL_VOL AS `Vol F/L`," &
                                        " VVSR.BRD_VOL AS `Vol Brand`," &
                                        "VVSR.PRICE_VOL AS `Vol Price`," &
                                        " VVSR.OPER_VOL as `Vol Oper`, " &
                                        " VVSR.CALC_VOL AS `Vol Actual`," &
                                        " VVSR.DMD_SCR as `Var DMD`," &
                                        "VVSR.Traffic_SCR as `Var Traf`," &
                                        " VVSR.Fac_SCR as `Var Fac`, " &
                                        " VVSR.BA_SCR as `Var BA`, " &
                                        "Round(VVSR.BC_SCR,2) as `Var BC`, " &
                                        "VVSR.Price_SCR as `Var Price`, " &
                                        "VVSR.Merch_SCR as `Var P Com`, " &
                                        "round(VVSR.Area_SCR,0) as `Var Entor`,  " &
                                        " Round(VVSR.Oper_vol/VVSR.Calc_Vol,1) as `Oper efft`, " &
                                        "Round(LatLon_Reference.Distance,2) AS Dist " &
                                        "FROM (VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID) " &
                                        "INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod " &
                                        " WHERE ((LatLon_Reference.Distance<=" & Distancia.ToString(CultureInfo.InvariantCulture) & ")" &
                                        " and (VVSR.Ref_Prod=" & Producto.SelectedValue & Ref_prods & "))" &
                                    " Order by LatLon_Reference.Distance, PRODS.ref_prod;"
        ' Facilities view for product 1, highest facilities score first. Canopy and no-canopy pump
        ' counts are each the sum of the attended and self columns. Rating codes are shown as the
        ' SPanish label of the left-joined LK rows, so an outlet without a matching label still
        ' appears, with a null cell.
        Sql(1, 1) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.Fac_SCR AS `Var Fac`," &
                    " OUTL.GAS_ATTD_CANOPY_FP + OUTL.GAS_SELF_CANOPY_FP AS `PSA CT`, OUTL.GAS_ATTD_NO_CANOPY_FP + OUTL.GAS_SELF_NO_CANOPY_FP AS `PSA ST`, OUTL.GAS_OCT1_SFP AS `PSA C`, OUTL.GAS_OCT2_SFP AS `PSA E`," &
                    " LK_Acc.SPanish AS Acc,LK_App.SPanish AS Apa, LK_AVis.SPanish AS Vis, " &
                    " LK_Lot.SPanish AS Frente, LK_Dep.SPanish AS Fondo, LK_For.SPanish AS `Layout`," &
                    " Round(LatLon_Reference.Distance,2) AS Dist" &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " left join LK as LK_Acc on (OUTL.Accessibility_Rating = LK_Acc.BASE_CODE and LK_Acc.LK_GRP_NAME='Evaluacion') " &
                    " left join LK as LK_App on (OUTL.Appearance_Rating = LK_App.BASE_CODE and LK_App.LK_GRP_NAME='Evaluacion') " &
                    " left join LK as LK_AVis on (OUTL.Visibility_Rating = LK_AVis.BASE_CODE and LK_AVis.LK_GRP_NAME='Evaluacion') " &
                    " left join LK as LK_Lot on (OUTL.LotFront = LK_Lot.BASE_CODE and LK_Lot.LK_GRP_NAME='LOT') " &
                    " left join LK as LK_Dep on (OUTL.LotDepth = LK_Dep.BASE_CODE and LK_Dep.LK_GRP_NAME='LOT') " &
                    " left join LK as LK_For on (OUTL.FORECOURT_LAYOUT = LK_For.BASE_CODE and LK_For.LK_GRP_NAME='FORECOURT_LAYOUT') " &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & ")) " &
                    " ORDER BY VVSR.Fac_SCR Desc, PRODS.ref_prod; "
        ' Product 2 shows the same pump columns but gives the raw rating codes instead of joined
        ' labels.
        Sql(1, 2) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.Fac_SCR AS `Var Fac`," &
                    " OUTL.GAS_ATTD_CANOPY_FP + OUTL.GAS_SELF_CANOPY_FP AS `PSA CT`, OUTL.GAS_ATTD_NO_CANOPY_FP + OUTL.GAS_SELF_NO_CANOPY_FP AS `PSA ST`, " &
                    " OUTL.GAS_OCT1_SFP AS `PSA C`, OUTL.GAS_OCT2_SFP AS `PSA E`," &
                    " OUTL.Accessibility_Rating AS Acc, OUTL.Appearance_Rating AS Apa, " &
                    " OUTL.Visibility_Rating AS Vis," &
                    " OUTL.LotFront AS Frente, OUTL.LotDepth AS Fondo, OUTL.FORECOURT_LAYOUT AS `Layout`, " &
                    " Round(LatLon_Reference.Distance,2) AS Dist " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.Fac_SCR Desc, PRODS.ref_prod;"


        ' Product 3 shows only volume, facilities score and distance.
        Sql(1, 3) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.Fac_SCR AS `Var Fac`, " &
                    " Round(LatLon_Reference.Distance,2) AS Dist " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.Fac_SCR Desc, PRODS.ref_prod;"


        ' Product 4 takes the CNG pump counts and the GNV access and island-layout columns from
        ' OUTL.
        Sql(1, 4) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.Fac_SCR AS `Var Fac`," &
                    " OUTL.CNG_CANOPY_SFP AS `PSA CT`, CNG_NO_CANOPY_SFP AS `PSA ST`, " &
                    " OUTL.GNV_Accesibilidad AS Acc, OUTL.Appearance_Rating AS Apa, " &
                    " OUTL.Visibility_Rating AS Vis," &
                    " OUTL.LotFront AS Frente, OUTL.LotDepth AS Fondo, OUTL.Disposicion_Islas_GNV AS `Layout`, " &
                    " Round(LatLon_Reference.Distance,2) AS Dist " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.Fac_SCR Desc, PRODS.ref_prod;"




        ' Location view for any product, highest location volume first. The product value is also
        ' written into if() expressions that choose the traffic column. With product 4,
        ' if(4=2,…,if(4=4,CNG_ADDR1_TRAFF,…)) yields CNG_ADDR1_TRAFF; product 2 yields the diesel
        ' columns, and any other value the general ones. Language is used as the LK column name,
        ' so it must name a column of that table.
        Sql(2, Producto.SelectedValue) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.LOC_VOL AS `Vol Ubic`," &
                                    " VVSR.DMD_SCR AS `Var Deman`, VVSR.Traffic_SCR AS `Var Traf`, " &
                                           " OUTL.ADDRESS_PRIMARY AS `C Principal`, if(" & Producto.SelectedValue & "=2,OUTL.DSL_ADR1_AADT_TRAFF,if(" & Producto.SelectedValue & "=4,OUTL.CNG_ADDR1_TRAFF,OUTL.ADDRESS1_TRAFFIC))" &
                                           " AS `Flujo P`, " &
                                           " LK_BPrim." & Language & " AS `Separ P`," &
                                            " OUTL.ADDRESS_SECONDARY AS `C Secundaria`, " &
                                           " if(" & Producto.SelectedValue & "=2,OUTL.DSL_ADR2_AADT_TRAFF,if(" & Producto.SelectedValue & "=4,OUTL.CNG_ADDR2_TRAFF,OUTL.ADDRESS2_TRAFFIC)) " &
                                           " AS `Flujo S`, " &
                                           " LK_BSec." & Language & " AS `Separ S`, " &
                                           " LK_2Prim." & Language & " as `2 Princ`, " &
                                           " LK_3ST." & Language & " As `3era Cll`," &
                                           " Round(LatLon_Reference.Distance,2) AS Dist " &
                                           " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                                           " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                                           " left join LK as LK_3ST on (OUTL.ACCESS_TO_3RD_STREET = LK_3ST.BASE_CODE and LK_3ST.LK_GRP_NAME='Yes_NO') " &
                                            " left join LK as LK_2Prim on (OUTL.ACCESS_2_PRIMARY_ST = LK_2Prim.BASE_CODE and LK_2Prim.LK_GRP_NAME='Yes_NO') " &
                                            " left join LK as LK_BPrim on (OUTL.ADDRESS1_BARRIER = LK_BPrim.BASE_CODE and LK_BPrim.LK_GRP_NAME='ADDRESS_BARRIER') " &
                                           " left join LK as LK_BSec on (OUTL.ADDRESS2_BARRIER = LK_BSec.BASE_CODE and LK_BSec.LK_GRP_NAME='ADDRESS_BARRIER') " &
                                            " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                                           " ORDER BY VVSR.LOC_VOL Desc, PRODS.ref_prod;"

        ' Price view for product 1, highest price score first. Null self-service prices become 0,
        ' which keeps them out of the average below, because that average counts only values above
        ' 0.
        Sql(3, 1) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.Price_SCR AS `Var Price`," &
                    " OUTL.GAS_ATTD_GRD1_PRICE AS Corriente, OUTL.GAS_ATTD_GRD2_PRICE AS Super, OUTL.GAS_ATTD_GRD3_PRICE AS Extra," &
                    " if(isnull(OUTL.GAS_Self_GRD1_PRICE),0,OUTL.GAS_Self_GRD1_PRICE) AS `Corr AS`, " &
                    " if(isnull(OUTL.GAS_Self_GRD2_PRICE),0,OUTL.GAS_Self_GRD2_PRICE) AS `Super AS`, " &
                    " if(isnull(OUTL.GAS_Self_GRD3_PRICE),0,OUTL.GAS_Self_GRD3_PRICE) AS `Extra AS`, " &
                    " Round(LatLon_Reference.Distance,2) AS Dist " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.Price_SCR Desc, PRODS.ref_prod;"


        ' Product 2 shows the attended and self-service diesel prices.
        Sql(3, 2) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `STORE ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.Price_SCR AS `Var Price`, " &
                    " OUTL.DSL_ATTD_GRD1_PRICE AS Diesel, OUTL.DSL_SELF_GRD1_PRICE AS `Diesel AS`, " &
                    " Round(LatLon_Reference.Distance,2) AS Dist " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.Price_SCR Desc, PRODS.ref_prod;"

        ' Product 3 shows gasoline, diesel and GNV prices side by side.
        Sql(3, 3) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `STORE ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.Price_SCR AS `Var Price`," &
                    " OUTL.GAS_ATTD_GRD1_PRICE AS Corriente, OUTL.GAS_ATTD_GRD2_PRICE AS Super, " &
                    " OUTL.GAS_Self_GRD1_PRICE AS `Corr AS`, OUTL.GAS_Self_GRD2_PRICE AS `Super AS`, " &
                    " OUTL.DSL_ATTD_GRD1_PRICE AS ACPM, OUTL.DSL_SELF_GRD1_PRICE AS `ACPM AS`, OUTL.CNG_PRICE AS GNV, " &
                    " Round(LatLon_Reference.Distance,2) AS Dist " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.Price_SCR Desc, PRODS.ref_prod;"

        ' Product 4 shows only the GNV price. With nine columns, the averages loop below covers
        ' columns 5 to 7.
        Sql(3, 4) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `STORE ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.Price_SCR AS `Var Price`, " &
                    " OUTL.CNG_PRICE AS GNV, " &
                    " Round(LatLon_Reference.Distance,2) AS Dist " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.Price_SCR Desc, PRODS.ref_prod;"


        ' Merchandising view. Horas prom averages daily hours over the week: weekday hours times
        ' five plus Saturday and Sunday, divided by seven. So 12, 10 and 8 give 78/7 = 11.14,
        ' shown as 11. These queries end with Restaurante rather than Dist, so that is the column
        ' the averages loop and the colouring leave out.
        Sql(4, 1) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `STORE ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.MERCH_SCR AS `Var P Comer`,  " &
                    " round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`," &
                    " OUTL.GAS_CREDIT_PCT AS `Crédito %`, " &
                    " OUTL.GAS_CREDIT_DAYS AS `Crédito dias`, OUTL.WSH_VOL AS `# Lav`," &
                    " OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` ," &
                    " Credit_Card_Bank as `T Cred`," &
                    " OUTL.SERV_ATM as `Cajero`," &
                    " OUTL.SERV_KIOSK as `Kiosco`," &
                    " OUTL.SERV_RESTAURANT as `Restaurante` " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.MERCH_SCR Desc, PRODS.ref_prod;"


        ' Product 2 takes credit days from DSL_BSNS_CREDIT_DAYS instead of the gasoline column.
        Sql(4, 2) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.MERCH_SCR AS `Var P Comer`,  " &
                    " round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`," &
                    " OUTL.GAS_CREDIT_PCT AS `Crédito %`, " &
                    " DSL_BSNS_CREDIT_DAYS AS `Crédito dias`, OUTL.WSH_VOL AS `# Lav`," &
                    " OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` ," &
                    " Credit_Card_Bank as `T Cred`," &
                    " SERV_ATM as `Cajero`," &
                    " SERV_KIOSK as `Kiosco`," &
                    " SERV_RESTAURANT as `Restaurante` " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.MERCH_SCR Desc, PRODS.ref_prod;"


        ' Product 3 omits the hours, credit, wash and oil-change columns.
        Sql(4, 3) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.MERCH_SCR AS `Var P Comer`, " &
                    " OUTL.P3_VOL AS `Ventas T-C` ," &
                    " Credit_Card_Bank as `T Cred`," &
                    " SERV_ATM as `Cajero`," &
                    " SERV_KIOSK as `Kiosco`," &
                    " SERV_RESTAURANT as `Restaurante` " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.MERCH_SCR Desc, PRODS.ref_prod;"

        ' Product 4 takes credit percent and days from the GNV columns.
        Sql(4, 4) = "SELECT 1 as `Row`, VVSR.OUTL_ID as `EDS ID`, VVSR.BR_Name AS `Brand`," &
                    " VVSR.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " &
                    " VVSR.CALC_VOL AS `Vol Actual`, VVSR.MERCH_SCR AS `Var P Comer`,  " &
                    " round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`," &
                    " OUTL.GNV_CREDITO_PERCENT AS `Crédito %`, " &
                    " GNV_CREDITO_DIAS AS `Crédito dias`, OUTL.WSH_VOL AS `# Lav`," &
                    " OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` ," &
                    " Credit_Card_Bank as `T Cred`," &
                    " SERV_ATM as `Cajero`," &
                    " SERV_KIOSK as `Kiosco`," &
                    " SERV_RESTAURANT as `Restaurante` " &
                    " FROM ((VVSR INNER JOIN LatLon_Reference ON VVSR.OUTL_ID = LatLon_Reference.SITE_ID)" &
                    " INNER JOIN PRODS ON VVSR.Ref_Prod = PRODS.Ref_Prod) INNER JOIN OUTL ON VVSR.OUTL_ID = OUTL.OUTL_ID" &
                    " WHERE(((LatLon_Reference.Distance) <= " & Distancia.ToString(CultureInfo.InvariantCulture) & ") And ((VVSR.Ref_Prod) = " & Producto.SelectedValue & "))" &
                    " ORDER BY VVSR.MERCH_SCR Desc, PRODS.ref_prod;"

        ' Writes the chosen query to the debug output.
        Debug.Print(Sql(Indice, LAPROd))

        Dim Resultados As DataSet = New DataSet
        ' Indice and LAPROd must address a filled slot. The handlers pass Producto.SelectedValue
        ' as LAPROd, the same value used above to place views 0 and 2.
        Resultados = BD.queryDataSet(Sql(Indice, LAPROd))

        Dim regs As Integer


        regs = Resultados.Tables.Item(0).Rows.Count
        Dim TAV As DataTable = New DataTable
        ' The averages row takes the result's schema but is added only after the loop, so Compute
        ' averages the outlet rows without it.
        Dim AvRow As DataRow = Resultados.Tables.Item(0).NewRow()
        AvRow.Item("Brand") = "Averages"
        AvRow.Item("Name") = "Trade Area"
        ' Column indexes run from 5 to Count-2, skipping the five leading identity columns and the
        ' last column. For the 21-column general view that is columns 5 to 19, which leaves Dist
        ' out.
        For Me_C As Integer = 0 To Resultados.Tables.Item(0).Columns.Count - 7
            ' Only value-type columns are averaged; string columns such as Brand or the rating
            ' labels stay null in the averages row.
            If Resultados.Tables.Item(0).Columns.Item(Me_C + 5).DataType.IsValueType Then

                ' Zeros and nulls are excluded, so the values 100, 0 and 300 average to 200 rather
                ' than 133.
                Dim condition As String = "(`" & Resultados.Tables.Item(0).Columns.Item(Me_C + 5).ColumnName.ToString & "` > 0) And (`" & Resultados.Tables.Item(0).Columns.Item(Me_C + 5).ColumnName.ToString & "` IS Not Null)"
                Dim prom = Resultados.Tables.Item(0).Compute("AVG(`" & Resultados.Tables.Item(0).Columns.Item(Me_C + 5).ColumnName.ToString & "`)", condition)

                ' AVG returns DBNull when no row passes the filter, for example with an empty
                ' result, and the averages cell then shows 0.
                If Not IsDBNull(prom) Then
                    ' Adding 0.5 before Int rounds half up to a whole number: 200.5 gives 201 and
                    ' 200.4 gives 200. Fractional columns such as Oper efft lose their decimals
                    ' too, so 0.87 becomes 1.
                    AvRow.Item(Me_C + 5) = Int(prom + 0.5)
                Else
                    AvRow.Item(Me_C + 5) = 0
                End If
            End If

        Next

        ' Added last, so in the unsorted grid the averages row sits at Rows.Count-1, the index the
        ' colouring code below reads.
        Resultados.Tables.Item(0).Rows.Add(AvRow)

        With DataGridView1
            ' Clearing the old columns before binding lets the grid take its columns from the new
            ' table, whose layout differs by view.
            .Columns.Clear()
            .DataSource = Resultados.Tables.Item(0)
            ' Records the view, so the header-click handler later applies the rules matching this
            ' layout.
            IndiceI = Indice
        End With

        ' View 0 has a fixed layout, so headers are coloured by position. Volume columns 5 to 10
        ' and score columns 11 to 19 share colours by group, and the score columns get tooltips.
        If Indice = 0 Then
            With DataGridView1
                ' Change the header back color
                .EnableHeadersVisualStyles = False
                .Columns(5).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                .Columns(6).HeaderCell.Style.BackColor = Color.Yellow
                .Columns(7).HeaderCell.Style.BackColor = Color.Tomato
                .Columns(8).HeaderCell.Style.BackColor = Color.Orange
                .Columns(9).HeaderCell.Style.BackColor = Color.LightBlue
                .Columns(10).HeaderCell.Style.BackColor = Color.Black
                .Columns(10).HeaderCell.Style.ForeColor = Color.White
                .Columns(11).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                .Columns(11).ToolTipText = "Residential Support"
                .Columns(12).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                .Columns(12).ToolTipText = "Traffic"
                .Columns(13).HeaderCell.Style.BackColor = Color.Yellow
                .Columns(13).ToolTipText = "Facilities"
                .Columns(14).HeaderCell.Style.BackColor = Color.LightSalmon
                .Columns(14).ToolTipText = "Brand acceptance"
                .Columns(15).HeaderCell.Style.BackColor = Color.LightSalmon
                .Columns(15).ToolTipText = "Brand concept"
                .Columns(16).HeaderCell.Style.BackColor = Color.Orange
                .Columns(16).ToolTipText = "Price"
                .Columns(17).HeaderCell.Style.BackColor = Color.LightBlue
                .Columns(17).ToolTipText = "Merchandising"
                .Columns(18).HeaderCell.Style.BackColor = Color.LightBlue
                .Columns(18).ToolTipText = "Area Score"
                .Columns(19).HeaderCell.Style.BackColor = Color.Black
                .Columns(19).HeaderCell.Style.ForeColor = Color.White
                .Columns(19).ToolTipText = "operation"
                ' Numbers the outlet rows from 1, replacing the constant 1 from the query. The
                ' last row, the averages row, is left unnumbered.
                For Ro1 = 0 To .Rows.Count - 2
                    .Rows.Item(Ro1).Cells(0).Value = Ro1 + 1
                Next

                ' Volume columns 6 to 10 are compared with the column to their left in the same
                ' row. A lower value turns red, a higher one blue, an equal one black. With Vol
                ' Loc 1000 and Vol F/L 1200, Vol F/L is blue.
                For Columna As Integer = 6 To 10
                    ' RowCount-2 stops before the averages row, which takes no left-neighbour
                    ' colouring.
                    For Row As Integer = 0 To .RowCount - 2


                        If IsNumeric(.Item(Columna, Row).Value) Then


                            If NZ(.Item(Columna, Row).Value, 0) < NZ(.Item(Columna - 1, Row).Value, 0) Then
                                .Item(Columna, Row).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(Columna, Row).Value, 0) > NZ(.Item(Columna - 1, Row).Value, 0) Then
                                .Item(Columna, Row).Style.ForeColor = Color.Blue
                            Else
                                .Item(Columna, Row).Style.ForeColor = Color.Black
                            End If
                        End If
                    Next


                Next


                ' Score columns from 11 are compared with the averages row in the same column
                ' instead. The averages row compares equal to itself and stays black, and the last
                ' column is skipped by the test below.
                For Columna As Integer = 11 To .ColumnCount - 1

                    For Row As Integer = 0 To .RowCount - 1
                        If IsNumeric(.Item(Columna, Row).Value) Then
                            If Not Columna = .ColumnCount - 1 Then
                                If NZ(.Item(Columna, Row).Value, 0) < NZ(.Item(Columna, .Rows.Count - 1).Value, 0) Then
                                    .Item(Columna, Row).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(Columna, Row).Value, 0) > NZ(.Item(Columna, .Rows.Count - 1).Value, 0) Then
                                    .Item(Columna, Row).Style.ForeColor = Color.Blue
                                Else
                                    .Item(Columna, Row).Style.ForeColor = Color.Black
                                End If


                            End If
                        End If
                    Next

                Next
            End With

        Else
            With DataGridView1
                ' Same numbering as in view 0, leaving the last row, the averages row, out.
                For Ro1 = 0 To .Rows.Count - 2
                    .Rows.Item(Ro1).Cells(0).Value = Ro1 + 1
                Next
                ' Other views compare every column from 6 except the last with the averages row.
                ' Text cells are passed over by the IsNumeric test.
                For Columna As Integer = 6 To .ColumnCount - 1

                    For Row As Integer = 0 To .RowCount - 1
                        If IsNumeric(.Item(Columna, Row).Value) Then
                            If Not Columna = .ColumnCount - 1 Then
                                If NZ(.Item(Columna, Row).Value, 0) < NZ(.Item(Columna, .Rows.Count - 1).Value, 0) Then
                                    ' In the price view, columns after 6 hold prices, so the
                                    ' colours are reversed: a price below the average is blue and
                                    ' one above it red. Column 6, the price score, keeps the
                                    ' normal sense. A price of 9000 against an average of 9500 is
                                    ' blue.
                                    If Indice = 3 And Columna > 6 Then
                                        .Item(Columna, Row).Style.ForeColor = Color.Blue
                                    Else
                                        .Item(Columna, Row).Style.ForeColor = Color.Red
                                    End If

                                ElseIf NZ(.Item(Columna, Row).Value, 0) > NZ(.Item(Columna, .Rows.Count - 1).Value, 0) Then
                                    If Indice = 3 And Columna > 6 Then
                                        .Item(Columna, Row).Style.ForeColor = Color.Red
                                    Else
                                        .Item(Columna, Row).Style.ForeColor = Color.Blue
                                    End If
                                Else
                                    .Item(Columna, Row).Style.ForeColor = Color.Black
                                End If


                            End If
                        End If
                    Next


                Next


            End With

        End If
        ' Runs after binding and colouring, so headers are translated and formats set on the
        ' columns just built for this view.
        Call addSeparadorMiles()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads the grid for the new view; an index of -1, as right after Clear, is ignored.
    ''' </summary>
    Private Sub Entornos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Entornos.SelectedIndexChanged

        Try

            If Not Entornos.SelectedIndex = -1 Then
                Call Populate_Grid(Entornos.SelectedIndex, Producto.SelectedValue)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' Handles SelectedValueChanged. It reloads the current view for the new product and does
    ''' nothing before a view is selected.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Producto.SelectedValueChanged
        Try

            If Not Entornos.SelectedIndex = -1 Then
                Call Populate_Grid(Entornos.SelectedIndex, Producto.SelectedValue)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the current view. This rereads the distance settings and rebuilds LatLon_Reference,
    ''' so changed settings take effect without reopening the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            If Not Entornos.SelectedIndex = -1 Then
                IndiceI = Entornos.SelectedIndex
                Call Populate_Grid(Entornos.SelectedIndex, Producto.SelectedValue)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Replaces each header with Translated_Str of the column name, which is the SQL alias, then
    ''' sets display formats by value type. Any type whose name contains Int gets thousands grouping
    ''' with no decimals. Double and Decimal get up to two decimals, except the four named columns,
    ''' which show as whole numbers. With these all-# patterns a zero renders as an empty cell, and
    ''' types such as String or Single get no format.
    ''' </summary>
    Sub addSeparadorMiles()
        For col As Integer = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(col).HeaderText = Translated_Str(DataGridView1.Columns(col).Name)
        Next
        With DataGridView1
            For col As Integer = 0 To DataGridView1.ColumnCount - 1
                ' Columns without a ValueType get no format.
                If Not .Columns(col).ValueType Is Nothing Then

                    If .Columns(col).ValueType.Name.ToString.Contains("Int") Then
                        .Columns(col).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns(col).ValueType.Name = "Double" Or .Columns(col).ValueType.Name = "Decimal" Then
                        If DataGridView1.Columns(col).Name = "Dmd SCR" Or DataGridView1.Columns(col).Name = "Oper SCR" Or DataGridView1.Columns(col).Name = "Area SCR" Or DataGridView1.Columns(col).Name = "BC Scr" Then

                            .Columns(col).DefaultCellStyle.Format = "###,###,###"
                        Else
                            .Columns(col).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Compares Brand cells with String.Equals, so null cells never match. When no row carries the
    ''' label it falls back to the last row, which is -1 for an empty grid.
    ''' </summary>
    Private Function FilaPromedios() As Integer
        ' Sorting can move the averages row, so it is located by the label set in Populate_Grid.
        For Each Fila As DataGridViewRow In DataGridView1.Rows
            If "Averages".Equals(Fila.Cells("Brand").Value) Then Return Fila.Index
        Next
        Return DataGridView1.Rows.Count - 1
    End Function

    ''' <summary>
    ''' Clicking a header sorts the grid, so the row numbers and cell colours are applied again
    ''' here. The averages row is found by its Brand label, wherever the sort put it.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        ' Repeats Populate_Grid's numbering and colouring, using AvIdx where Populate_Grid uses
        ' the last row. Any exception is caught and dropped without a message, unlike in the other
        ' handlers.
        Try


            Dim AvIdx As Integer = FilaPromedios()
            ' IndiceI is set by Populate_Grid, so this branch follows the view last loaded.
            If IndiceI = 0 Then

                With DataGridView1
                    ' Change the header back color.
                    .EnableHeadersVisualStyles = False


                    .Columns(5).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(6).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(7).HeaderCell.Style.BackColor = Color.Tomato
                    .Columns(8).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(9).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(10).HeaderCell.Style.BackColor = Color.Black
                    .Columns(10).HeaderCell.Style.ForeColor = Color.White
                    .Columns(11).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(11).ToolTipText = "Residential Support"
                    .Columns(12).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(12).ToolTipText = "Traffic"
                    .Columns(13).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(13).ToolTipText = "Facilities"
                    .Columns(14).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(14).ToolTipText = "Brand acceptance"
                    .Columns(15).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(15).ToolTipText = "Brand concept"
                    .Columns(16).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(16).ToolTipText = "Price"
                    .Columns(17).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(17).ToolTipText = "Merchandising"
                    .Columns(18).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(18).ToolTipText = "Area Score"
                    .Columns(19).HeaderCell.Style.BackColor = Color.Black
                    .Columns(19).HeaderCell.Style.ForeColor = Color.White
                    .Columns(19).ToolTipText = "operation"
                    ' Rows above the averages row get their position plus one and rows below it
                    ' their position, so the numbers stay consecutive. With AvIdx 2, rows 0, 1, 3
                    ' and 4 get 1, 2, 3 and 4.
                    For Ro1 = 0 To .Rows.Count - 1
                        If Ro1 <> AvIdx Then .Rows.Item(Ro1).Cells(0).Value = If(Ro1 < AvIdx, Ro1 + 1, Ro1)
                    Next

                    For Columna As Integer = 6 To 10
                        For Row As Integer = 0 To .RowCount - 1
                            ' The averages row is left out of the left-neighbour comparison,
                            ' matching the RowCount-2 bound in Populate_Grid.
                            If Row = AvIdx Then Continue For


                            If IsNumeric(.Item(Columna, Row).Value) Then


                                If NZ(.Item(Columna, Row).Value, 0) < NZ(.Item(Columna - 1, Row).Value, 0) Then
                                    .Item(Columna, Row).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(Columna, Row).Value, 0) > NZ(.Item(Columna - 1, Row).Value, 0) Then
                                    .Item(Columna, Row).Style.ForeColor = Color.Blue
                                Else
                                    .Item(Columna, Row).Style.ForeColor = Color.Black
                                End If
                            End If
                        Next


                    Next


                    For Columna As Integer = 11 To .ColumnCount - 1

                        For Row As Integer = 0 To .RowCount - 1
                            If IsNumeric(.Item(Columna, Row).Value) Then
                                If Not Columna = .ColumnCount - 1 Then
                                    ' Compared against the averages row wherever the sort placed
                                    ' it, rather than against the last row.
                                    If NZ(.Item(Columna, Row).Value, 0) < NZ(.Item(Columna, AvIdx).Value, 0) Then
                                        .Item(Columna, Row).Style.ForeColor = Color.Red
                                    ElseIf NZ(.Item(Columna, Row).Value, 0) > NZ(.Item(Columna, AvIdx).Value, 0) Then
                                        .Item(Columna, Row).Style.ForeColor = Color.Blue
                                    Else
                                        .Item(Columna, Row).Style.ForeColor = Color.Black
                                    End If


                                End If
                            End If
                        Next

                    Next

                End With
            Else
                With DataGridView1
                    For Ro1 = 0 To .Rows.Count - 1
                        If Ro1 <> AvIdx Then .Rows.Item(Ro1).Cells(0).Value = If(Ro1 < AvIdx, Ro1 + 1, Ro1)
                    Next
                    For Columna As Integer = 6 To .ColumnCount - 1

                        For Row As Integer = 0 To .RowCount - 1
                            If IsNumeric(.Item(Columna, Row).Value) Then
                                If Not Columna = .ColumnCount - 1 Then
                                    If NZ(.Item(Columna, Row).Value, 0) < NZ(.Item(Columna, AvIdx).Value, 0) Then
                                        ' Same reversed sense for prices in view 3 as in
                                        ' Populate_Grid: below the average is blue, above it red.
                                        If IndiceI = 3 And Columna > 6 Then
                                            .Item(Columna, Row).Style.ForeColor = Color.Blue
                                        Else
                                            .Item(Columna, Row).Style.ForeColor = Color.Red
                                        End If

                                    ElseIf NZ(.Item(Columna, Row).Value, 0) > NZ(.Item(Columna, AvIdx).Value, 0) Then
                                        If IndiceI = 3 And Columna > 6 Then
                                            .Item(Columna, Row).Style.ForeColor = Color.Red
                                        Else
                                            .Item(Columna, Row).Style.ForeColor = Color.Blue
                                        End If
                                    Else
                                        .Item(Columna, Row).Style.ForeColor = Color.Black
                                    End If


                                End If
                            End If
                        Next


                    Next

                End With

            End If




        Catch ex As Exception

        End Try

    End Sub

End Class
