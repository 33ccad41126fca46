''' <summary>
''' Shows, for one outlet, the outlets linked to it in CR under the active tactic and for the
''' product picked in the toolbar, in one of up to five views (General, plus four more for the LAGAS
''' and NAGAS models), with an appended averages row that drives the colour coding. A caller sets
''' the outlet id with IniID and the filter text with TA_LIST before the form loads, since Load
''' builds view 0 from both straight away. Populate_Grid does all querying, averaging, binding,
''' colouring, formatting through addSeparadorMiles and form sizing; the two selection handlers and
''' the toolbar button call it again, and Form_loading gates the handlers. After a header-click
''' sort, DataGridView1_ColumnHeaderMouseClick reapplies ranks and colours, finding the averages row
''' through FilaPromedios and reading the last built view from IndiceI.
''' </summary>
Public Class FRM_Trade_AREA_VV
    Dim theDataSet As New DataSet
    Dim Sql_Strg As String
    ''' <summary>
    ''' Outlet id from IniID; every view joins CR on it as FR_OUTL_ID, and it appears in the window
    ''' title. It stays 0 until IniID is called.
    ''' </summary>
    Dim myOutlID As Integer = 0
    ''' <summary>
    ''' Raw SQL condition from TA_LIST. View 0 appends it after "And ", views 1 to 4 after "And
    ''' myOUTL.", so it has to read correctly both bare and with that prefix, for example by
    ''' starting with a column that myOUTL also selects, such as OUTL_ID. Empty text leaves a
    ''' trailing And, and the query fails into the message box.
    ''' </summary>
    Dim _TA_list As String
    ''' <summary>
    ''' True until Load finishes; both SelectedIndexChanged handlers check it so that filling and
    ''' preselecting the combo boxes during Load does not start extra grid rebuilds.
    ''' </summary>
    Dim Form_loading As Boolean = True
    ''' <summary>
    ''' Read when the form is constructed: the volume unit of Active_Product, shown in the toolbar
    ''' label and replaced whenever the product changes. The query needs at least one PRODS row for
    ''' that product, because Rows(0) throws on an empty result.
    ''' </summary>
    Dim my_Vol_unit As String = BD.QueryView("Select VOL_UNIT From PRODS Where `Ref_Prod`=" & Active_Product).Rows(0).Item(0)
    Dim TA_NAME As String = IIf(Language = "Spanish", "Area Inf.", "T. Area")
    ''' <summary>
    ''' View index of the last Populate_Grid call, 0 for General to 4 for Merch.; the header-click
    ''' handler uses it to decide whether the Price view's reversed colours apply.
    ''' </summary>
    Dim IndiceI As Integer
    Public Sub New()


        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Must run before the form is shown, because Load calls Populate_Grid at once with whatever id
    ''' is stored.
    ''' </summary>
    Public Sub IniID(ByVal ID As Integer)
        myOutlID = ID


    End Sub
    ''' <summary>
    ''' Same ordering rule as IniID: the text is spliced into the WHERE clause of the first build in
    ''' Load.
    ''' </summary>
    Public Sub TA_LIST(ByVal TA_list As String)
        _TA_list = TA_list
    End Sub
    ''' <summary>
    ''' Load styles the grid, fills the product and view lists, builds view 0 and only then clears
    ''' Form_loading. Setting SelectedValue and SelectedIndex below raises the selection events;
    ''' Form_loading makes them skip the rebuild here, though the product handler still refreshes
    ''' the unit label.
    ''' </summary>
    Public Sub Informes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try


            ToolStrip1.BackColor = DORVANEX_APP_COLOR


            With DataGridView1
                .AutoResizeColumns()


                ' Fill makes the columns share the grid width, whatever column count each view
                ' produces.
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersHeight = 40


                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' With the placeholder new row off, the last grid row is the appended averages
                ' row; the Count - 1 and Count - 2 loops in Populate_Grid depend on that.
                .AllowUserToAddRows = False
                .RowHeadersVisible = False
                .ScrollBars = ScrollBars.Both
                .BorderStyle = BorderStyle.Fixed3D

                .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(211, 222, 229))
            End With



            ' Only products flagged Modeled are listed; the values are the Ref_PROD ids that every
            ' view query filters on through SelectedValue.
            FillStripComboBox(Product, BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS Where Modeled=1;"), False, "")
            Product.ComboBox.SelectedValue = CStr(Active_Product) ' FillStripComboBox keeps ids as text


            ' An item's position is the view index passed to Populate_Grid, so the items must stay
            ' in the same order as its Select Case branches; models other than LAGAS and NAGAS get
            ' only General.
            With Entornos.Items
                .Clear()
                .Add("General") 'Total == 0
                If Model = "LAGAS" Or Model = "NAGAS" Then
                    If UCase(Language) = "SPANISH" Then
                        .Add("Inversión")   'Total == 1
                        .Add("Ubicación")   'Total == 2
                        .Add("Precio")   'Total == 3
                        .Add("P. Comerciales")  'Total == 4
                    Else
                        .Add("Facility")   'Total == 1
                        .Add("Location")   'Total == 2
                        .Add("Price")   'Total == 3
                        .Add("Merch.")  'Total == 4
                    End If
                End If
            End With
            ' This raises Entornos_SelectedIndexChanged, which does nothing yet because
            ' Form_loading is still True; the explicit call below builds the first view.
            Entornos.SelectedIndex = 0


            Populate_Grid(0, Active_Product)

            ' my_Vol_unit here can be the value read at construction for Active_Product or the one
            ' the product handler stored when SelectedValue was set above.
            TS_LBL_VOL_UNIT.Text = "Volumes are in " & my_Vol_unit

            ' If any earlier step throws, this line is skipped and Form_loading stays True, so
            ' neither selection handler rebuilds the grid while the form is open; only the toolbar
            ' button still does.
            Form_loading = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Builds one view: it picks the CR distance column, composes that view's SQL, runs it, appends
    ''' an averages row, binds the table, ranks and colours the rows, formats the columns and sizes
    ''' the form to the row count. Every view returns Row, an id, Brand and Name in columns 0 to 3,
    ''' its measures from column 4 on and Dist last; the averaging, ranking and colouring loops
    ''' below rely on that layout. An error stops the build at that step and is shown in a message
    ''' box.
    ''' </summary>
    Public Sub Populate_Grid(ByVal Indice As Integer,
                             ByVal LAPROd As Integer)
        Try

            ' The title is rebuilt on every call, so it follows product changes too.
            Text = "Trade Area - EDS: " & myOutlID & " - " & Product.Text

            ' Stored for the header-click handler, which recolours after a sort and needs to know
            ' which view built the grid.
            IndiceI = Indice
            Dim My_own_vol As Single = 0
            Dim strAreas As String = ""
            ' c will hold the name of the CR distance column; TA_Source picks it, and every view's
            ' Dist column reads it.
            Dim c As String = ""


            ' TA_Source 0 uses the ATCF column, 1 and 2 use CONV_RATE; any other value leaves c
            ' empty.
            If My.Settings.TA_Source = 0 Then ' Todays al conv_rate

                c = "ATCF"
                strAreas = " AND CR." & c & "<=" &
                If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance).ToString(Globalization.CultureInfo.InvariantCulture) & "  "

            ElseIf My.Settings.TA_Source = 1 Then
                'conv_rate   ....id's A_IdUltra_TA_CR_Pol
                c = "CONV_RATE"
                strAreas = " AND CR." & c & "<=" &
                If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance).ToString(Globalization.CultureInfo.InvariantCulture) & "  " 'IDULTRA

            ElseIf My.Settings.TA_Source = 2 Then
                'CommercePath
                Dim TC_ID = BD.queryDataTable("Select AREAS.BOUNDS From AREAS where OUTL_ID=" & myOutlID)
                ' Whether or not the outlet has a BOUNDS row in AREAS, c is CONV_RATE in both
                ' branches, so this lookup does not change which column Dist shows.
                If TC_ID.Rows.Count > 0 Then
                    c = "CONV_RATE"
                    strAreas = " And ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & myOutlID & "), point( VVSR_TAC.LATY_NUM, VVSR_TAC.LONX_NUM)) "
                Else
                    c = "CONV_RATE"
                    strAreas = " AND CR." & c & "<=" &
                        If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance).ToString(Globalization.CultureInfo.InvariantCulture) & "  " 'IDULTRA

                End If
            End If


            ' The default cursor is set again after the Try block, so it comes back even when the
            ' build fails.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            Dim SqlCadena As String

            ' Indice follows the Entornos list: 0 General, 1 Facility, 2 Location, 3 Price, 4
            ' Merch.; every branch joins CR the same way and ends with the same Dist expression.
            Select Case Indice

                Case 0

                    ' General view: each linked outlet with positive Calc_Vol for the selected
                    ' product, nearest first, with CR rows of tactic 0 or of the active tactic.
                    ' Columns 4 to 9 are volumes, 10 to 17 scores, 18 Oper Efft and 19 Dist; the
                    ' header colours and comparisons below address them by these positions. Oper
                    ' Efft divides Calc_vol by Oper_vol, for example 1200 / 1000 gives 1.2, and
                    ' Var GM is BC_SCR times 100, so 0.347 gives 35.
                    SqlCadena = "SELECT 1 as Row,  VVSR_TAC.OUTL_ID as `STORE ID`,  VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name," _
                            & " Round(VVSR_TAC.LOC_VOL,0) AS `Vol Ubic`,  " _
                            & " Round(VVSR_TAC.FL_Vol,0) AS `Vol Inver`, " _
                            & " Round(VVSR_TAC.BRD_Vol,0) AS 'Vol Marca', Round(VVSR_TAC.PRICE_Vol,0) AS `Vol Precio`,  " _
                            & " Round(VVSR_TAC.OPer_Vol,0) AS `Vol OPer`,  " _
                            & " Round(VVSR_TAC.Calc_Vol,0) AS `Vol Real`,  " _
                            & " Round(VVSR_TAC.DMD_SCR,0) AS `Var Dem`,   " _
                            & " Round(VVSR_TAC.Traffic_SCR,0) AS `Var Flujo`,     Round(VVSR_TAC.Fac_SCR,0) AS `Var Inver`, Round(VVSR_TAC.BA_SCR,0) AS `Var PM`, Round(VVSR_TAC.BC_SCR*100,0) AS `Var GM`,   Round(VVSR_TAC.Price_SCR,0) AS `VAR Precio`,      Round(VVSR_TAC.Merch_SCR,0) AS `Var Merc`,   Round(VVSR_TAC.AREA_SCR,0) AS `Var Entor`,    Round(VVSR_TAC.Calc_vol/VVSR_TAC.Oper_vol,2) AS `Oper Efft` , " &
                            " Round(" &
                            If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & c &
                            ",2) As Dist  " &
                            " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID  AND VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & _
" And (CR.TACTIC_ID = 0 Or CR.TACTIC_ID = " & Active_TACTIC_ID & ")  And CR.FR_OUTL_ID = " & myOutlID &
                            " WHERE(VVSR_TAC.Calc_Vol > 0)   And REF_PROD =" & Product.ComboBox.SelectedValue & " And " & _TA_list & " Order by Dist "


                ' Facility view: Vol Actual and Var Fac in columns 4 and 5, then the selected
                ' product's facility attributes, sorted by FAC_SCR from highest. Only product ids
                ' 1 to 4 add attribute columns; any other id leaves just the base columns and
                ' Dist.
                Case 1
                    SqlCadena = "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`," _
                        & " VVSR_TAC.OUTL_NAME AS Name,  VVSR_TAC.CALC_VOL As `Vol Actual`, VVSR_TAC.Fac_SCR As `Var Fac`, "

                    ' SelectedValue holds the id as text, and Select Case converts it for these
                    ' numeric cases, so "3" matches Case 3.
                    Select Case Product.ComboBox.SelectedValue
                        Case 1
                            ' Attended and self columns are added together, for example 4 and 2
                            ' give a PSA CT of 6.
                            SqlCadena += "GAS_ATTD_CANOPY_FP + GAS_SELF_CANOPY_FP As `PSA CT`, GAS_ATTD_NO_CANOPY_FP + GAS_SELF_NO_CANOPY_FP As `PSA ST`, " _
                             & " GAS_OCT1_SFP As `PSA C`, GAS_OCT2_SFP As `PSA E`, Accessibility_Rating As Acc, Appearance_Rating As Apa, " _
                             & " Visibility_Rating As Vis, GET_LK(LotFront,2,'LOT') As Frente, GET_LK(LotDepth,2,'LOT') As Fondo, GET_LK(FORECOURT_LAYOUT,2,'FORECOURT_LAYOUT') As `Layout`, "

                        Case 2

                            SqlCadena += " DSL_ATTD_CANOPY_SFP + DSL_ATTD_NO_CANOPY_SFP  As `Attd PSA`, DSL_SELF_CANOPY_SFP + DSL_SELF_NO_CANOPY_SFP  As `Self PSA`, " _
                            & " DSL_ACCESS_RATE As Acc, Appearance_Rating As Apa, " _
                            & " Visibility_Rating As Vis, GET_LK(LotFront,2,'LOT') As Frente, GET_LK(LotDepth,2,'LOT') As Fondo, GET_LK(FORECOURT_LAYOUT,2,'FORECOURT_LAYOUT') As `Layout`, "

                        ' Product 3 reads the CST_ columns instead of the forecourt ones, and
                        ' several ratings pass through GET_LK with a lookup name as the third
                        ' argument.
                        Case 3

                            SqlCadena += "GAS_ATTD_CANOPY_FP + GAS_SELF_CANOPY_FP As `PSA CT`," _
                                & "GET_LK(Accessibility_Rating,2,'Evaluacion') As Acc, GET_LK(Visibility_Rating,2,'Evaluacion') as Vis, " _
                                & " GET_LK(CST_SELLING_AREA, 2,'SELLING_AREA') AS `Area`, GET_LK(CST_INSIDE_APPEARANCE,2,'Evaluacion') AS `App`, CST_DED_PARK_SPACES AS `Parking`, CST_GONDOLAS As 'Gondolas', CST_COOLER_DOORS as 'Cool Doors', CST_SEATS as 'Seats',"

                        Case 4

                            ' Product 4 shows LotFront, LotDepth and its layout column as stored,
                            ' not through GET_LK as products 1 and 2 do.
                            SqlCadena += "CNG_CANOPY_SFP As `PSA CT`, CNG_NO_CANOPY_SFP As `PSA ST`, " _
                                & " GNV_Accesibilidad As Acc, Appearance_Rating As Apa, " _
                                & " Visibility_Rating As Vis, LotFront As Frente, LotDepth As Fondo, Disposicion_Islas_GNV As `Layout`, "
                        Case Else

                    End Select

                    ' myOUTL takes an outlet's row from OUTL_TAC when one exists for the active
                    ' tactic and from OUTL otherwise, so tactic data replaces base data without
                    ' duplicating outlets. The left join keeps competitors found in neither table,
                    ' with empty attribute columns. Dist here is CR.c, multiplied by 1.609344 when
                    ' TA_UNIT equals "KM", as in the General view. For example, a CR value of 2.5
                    ' gives 4.02.
                    SqlCadena +=
                    " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & c & " ,2) As Dist " _
                     & " FROM VVSR_TAC INNER JOIN CR On VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID " _
                     & " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & " And (CR.TACTIC_ID = 0 Or CR.TACTIC_ID = " & Active_TACTIC_ID & ") " _
                     & " And CR.FR_OUTL_ID = " & myOutlID _
                     & " left Join " _
                     & " ( Select OUTL_ID, GAS_ATTD_CANOPY_FP, GAS_SELF_CANOPY_FP, GAS_ATTD_NO_CANOPY_FP, GAS_SELF_NO_CANOPY_FP, GAS_OCT1_SFP, GAS_OCT2_SFP, " _
                     & " Accessibility_Rating, Appearance_Rating, Visibility_Rating, LotFront, LotDepth, FORECOURT_LAYOUT, " _
                     & " DSL_ACCESS_RATE, " _
                     & " DSL_ATTD_CANOPY_SFP, DSL_ATTD_NO_CANOPY_SFP, DSL_SELF_CANOPY_SFP, DSL_SELF_NO_CANOPY_SFP, " _
                     & " GNV_Accesibilidad, " _
                     & " Disposicion_Islas_GNV, CNG_CANOPY_SFP, CNG_NO_CANOPY_SFP, " _
                     & " CST_SELLING_AREA, CST_INSIDE_APPEARANCE, CST_DED_PARK_SPACES, CST_GONDOLAS, CST_COOLER_DOORS, CST_SEATS " _
                     & " FROM OUTL " _
                     & " WHERE OUTL_ID Not IN (SELECT OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & ") UNION " _
                     & " SELECT OUTL_ID, GAS_ATTD_CANOPY_FP, GAS_SELF_CANOPY_FP, GAS_ATTD_NO_CANOPY_FP, GAS_SELF_NO_CANOPY_FP, GAS_OCT1_SFP, GAS_OCT2_SFP, " _
                     & " Accessibility_Rating, Appearance_Rating, Visibility_Rating, LotFront, LotDepth, FORECOURT_LAYOUT, " _
                     & " DSL_ACCESS_RATE, DSL_ATTD_CANOPY_SFP, DSL_ATTD_NO_CANOPY_SFP, " _
                     & " DSL_SELF_CANOPY_SFP, DSL_SELF_NO_CANOPY_SFP, GNV_Accesibilidad, " _
                     & " Disposicion_Islas_GNV, CNG_CANOPY_SFP, CNG_NO_CANOPY_SFP, " _
                     & " CST_SELLING_AREA, CST_INSIDE_APPEARANCE, CST_DED_PARK_SPACES, CST_GONDOLAS, CST_COOLER_DOORS, CST_SEATS " _
                     & " FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & " ) AS myOUTL On VVSR_TAC.OUTL_ID = myOUTL.OUTL_ID " _
                     & " WHERE(VVSR_TAC.Calc_Vol > 0)   And REF_PROD =" & Product.ComboBox.SelectedValue & " And myOUTL." & _TA_list & " Order by FAC_SCR Desc "

                ' Location view: Vol Actual, Vol Ubic and the demand and traffic scores in columns
                ' 4 to 7, then primary and secondary street data, sorted by LOC_VOL from highest.
                ' The traffic field differs per product while the alias stays Flujo P or Flujo S,
                ' so products 1, 2 and 4 give the same grid layout.
                Case 2
                    SqlCadena = "Select 1 As `Row`, VVSR_TAC.OUTL_ID As `EDS ID`, VVSR_TAC.BR_Name As `Brand`, VVSR_TAC.OUTL_NAME As Name, " _
                        & " VVSR_TAC.CALC_VOL As `Vol Actual`, VVSR_TAC.LOC_VOL As `Vol Ubic`, VVSR_TAC.DMD_SCR As `Var Deman`, VVSR_TAC.Traffic_SCR As `Var Traf`, " _
                        & " ADDRESS_PRIMARY As `C Principal`,"
                    Select Case Product.ComboBox.SelectedValue
                        Case 1
                            SqlCadena += " ADDRESS1_TRAFFIC As 'Flujo P', "
                        Case 2
                            SqlCadena += " DSL_ADR1_AADT_TRAFF  As 'Flujo P', "


                        Case 3
                            SqlCadena += " ADDRESS1_TRAFFIC As 'Flujo P', "

                        Case 4
                            SqlCadena += " CNG_ADDR1_TRAFF AS `Flujo P`, "
                        Case Else
                    End Select


                    ' These three columns come from the same fields for every product.
                    SqlCadena += " GET_LK(ADDRESS1_BARRIER,2,'Yes_NO') AS `Separ P`, GET_LK(ACCESS_2_PRIMARY_ST,2,'Yes_NO') as `2 Princ`, ADDRESS_SECONDARY AS `C Secundaria`, "

                    Select Case Product.ComboBox.SelectedValue
                        Case 1
                            SqlCadena += " ADDRESS2_TRAFFIC As 'Flujo S', "
                        Case 2
                            SqlCadena += " DSL_ADR2_AADT_TRAFF  As 'Flujo S', "
                        Case 3
                            ' Only product 3 adds Ped TG; the lookup name passed to GET_LK depends
                            ' on whether Version1 is below 16.
                            SqlCadena += " ADDRESS2_TRAFFIC As 'Flujo S', GET_LK(CST_PED_RATE, 2,'" & IIf(Version1 < 16, "Evaluacion", "Pedestrian_RATE") & "') AS `Ped TG`,"

                        Case 4
                            SqlCadena += " CNG_ADDR2_TRAFF AS `Flujo S`, "
                        Case Else
                    End Select


                    SqlCadena += " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & c & " ,2) As Dist " _
                            & " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID " _
                            & " AND VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & " And (CR.TACTIC_ID = 0 Or CR.TACTIC_ID = " & Active_TACTIC_ID & ") " _
                            & " And CR.FR_OUTL_ID = " & myOutlID _
                            & " left Join " _
                            & " ( Select OUTL_ID, ADDRESS_PRIMARY, ADDRESS1_TRAFFIC, DSL_ADR1_AADT_TRAFF, CNG_ADDR1_TRAFF, ADDRESS1_BARRIER, ACCESS_2_PRIMARY_ST, " _
                            & " ADDRESS_SECONDARY, ADDRESS2_TRAFFIC, DSL_ADR2_AADT_TRAFF, " _
                            & " CNG_ADDR2_TRAFF, CST_PED_RATE " _
                            & " FROM OUTL " _
                            & " WHERE OUTL_ID Not IN (SELECT OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & ") UNION " _
                            & " SELECT OUTL_ID, ADDRESS_PRIMARY, ADDRESS1_TRAFFIC, DSL_ADR1_AADT_TRAFF, CNG_ADDR1_TRAFF, ADDRESS1_BARRIER, ACCESS_2_PRIMARY_ST, " _
                            & " ADDRESS_SECONDARY, ADDRESS2_TRAFFIC, DSL_ADR2_AADT_TRAFF, " _
                            & " CNG_ADDR2_TRAFF, CST_PED_RATE " _
                            & " FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & " ) AS myOUTL On VVSR_TAC.OUTL_ID = myOUTL.OUTL_ID " _
                            & " WHERE(VVSR_TAC.Calc_Vol > 0)   And REF_PROD =" & Product.ComboBox.SelectedValue & " And myOUTL." & _TA_list & " Order by VVSR_TAC.LOC_VOL Desc "

                ' Price view: Vol Actual and Var Price in columns 4 and 5, and the product's
                ' prices from column 6, sorted by PRICE_SCR from highest. In the colouring below,
                ' columns after index 6 of this view swap red and blue.
                Case 3

                    SqlCadena = "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, " _
                     & " VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Price_SCR AS `Var Price`, "

                    Select Case Product.ComboBox.SelectedValue
                        Case 1
                            ' A null self-service price becomes 0; the averaging filter ignores
                            ' values that are not above 0, so these zeros do not lower the
                            ' Averages row. Prices 10, 0 and 12 average to 11.
                            SqlCadena += " GAS_ATTD_GRD1_PRICE AS Corriente, GAS_ATTD_GRD2_PRICE AS Super, GAS_ATTD_GRD3_PRICE AS Extra, " _
                                    & "if(isnull(GAS_Self_GRD1_PRICE),0,GAS_Self_GRD1_PRICE) AS `Corr AS`, " _
                                    & " if(isnull(GAS_Self_GRD2_PRICE),0,GAS_Self_GRD2_PRICE) AS `Super AS`, " _
                                    & " if(isnull(GAS_Self_GRD3_PRICE),0,GAS_Self_GRD3_PRICE) AS `Extra AS`, "

                        Case 2
                            SqlCadena += " DSL_ATTD_GRD1_PRICE AS 'DSL ATTD', DSL_SELF_GRD1_PRICE AS `DSL Self`, "
                        Case 3
                            SqlCadena += " GET_LK(CST_PRICE_RATE, 2,'CST_PRICE') AS `Price Rate`, "

                        Case 4
                            SqlCadena += " CNG_PRICE AS GNV, "
                        Case Else
                    End Select

                    SqlCadena += " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & c & " ,2) As Dist " _
                     & " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID " _
                     & " AND VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & " And (CR.TACTIC_ID = 0 Or CR.TACTIC_ID = " & Active_TACTIC_ID & ") " _
                     & " And CR.FR_OUTL_ID = " & myOutlID _
                     & " left Join " _
                     & " ( Select OUTL_ID, GAS_ATTD_GRD1_PRICE, GAS_ATTD_GRD2_PRICE, GAS_ATTD_GRD3_PRICE, GAS_SELF_GRD1_PRICE, GAS_SELF_GRD2_PRICE, GAS_SELF_GRD3_PRICE, " _
                     & " DSL_ATTD_GRD1_PRICE, DSL_SELF_GRD1_PRICE , CNG_PRICE, CST_PRICE_RATE " _
                     & " FROM OUTL " _
                     & " WHERE OUTL_ID NOT IN (SELECT OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & ") UNION " _
                     & " SELECT OUTL_ID, GAS_ATTD_GRD1_PRICE, GAS_ATTD_GRD2_PRICE, GAS_ATTD_GRD3_PRICE, GAS_SELF_GRD1_PRICE, GAS_SELF_GRD2_PRICE, GAS_SELF_GRD3_PRICE, " _
                     & " DSL_ATTD_GRD1_PRICE, DSL_SELF_GRD1_PRICE, CNG_PRICE, CST_PRICE_RATE " _
                     & " FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & " ) AS myOUTL On VVSR_TAC.OUTL_ID = myOUTL.OUTL_ID " _
                     & " WHERE(VVSR_TAC.Calc_Vol > 0)   And REF_PROD =" & Product.ComboBox.SelectedValue & " And myOUTL." & _TA_list & " Order by VVSR_TAC.PRICE_SCR Desc "


                ' Merch. view: Vol Actual and Var P Comer in columns 4 and 5, then service data,
                ' sorted by MERCH_SCR from highest; product 4 adds no columns of its own.
                Case 4


                    SqlCadena = "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `STORE ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name,  " _
                        & " VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.MERCH_SCR AS `Var P Comer`,  "


                    Select Case Product.ComboBox.SelectedValue

                        Case 1
                            ' Horas prom averages over the week with weekday hours counted five
                            ' times: 12 on weekdays, 10 on Saturday and 8 on Sunday give (60 + 10
                            ' + 8) / 7 = 11.14, shown as 11.
                            SqlCadena += " Round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`, GAS_CREDIT_PCT AS `Crédito %`, " _
                                & " GAS_CREDIT_DAYS AS `Crédito dias`, WSH_VOL AS `# Lav`, OIL_CHANGE_VOL AS `# Cambios`, P3_VOL AS `Ventas T-C` ," _
                                & " Credit_Card_Bank as `T Cred`, SERV_ATM as `Cajero`, SERV_KIOSK as `Kiosco`, SERV_RESTAURANT as `Restaurante`, "
                        Case 2
                            'HOURS_OPEN_MON_FRI,	HOURS_OPEN_SAt,	HOURS_OPEN_SUN,	 DSL_BSNS_CREDIT_DAYS, DSL_BSNS_CREDIT_PCT, CREDIT_CARD_BANK, SERV_ATM, SERV_KIOSK, SERV_RESTAURANT

                            SqlCadena += " Round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) As `Horas prom`, DSL_BSNS_CREDIT_PCT As `Crédito %`, " _
                                & " DSL_BSNS_CREDIT_DAYS As `Crédito dias`, WSH_VOL As `# Lav`, OIL_CHANGE_VOL As `# Cambios`, P3_VOL As `Ventas T-C` ," _
                                & " Credit_Card_Bank As `T Cred`, SERV_ATM As `Cajero`, SERV_KIOSK As `Kiosco`, SERV_RESTAURANT As `Restaurante`, "

                        Case 3

                            ' For product 3 most service fields go through GET_LK with the Yes_NO
                            ' or Evaluacion lookup instead of being shown as stored.
                            SqlCadena += " HOURS_CST_NOT_OFRD As Hours, GET_LK(CST_MERCH_RATE, 2,'Evaluacion') AS `Variability`, GET_LK(CST_PROMOTION_RATE, 2,'Evaluacion') AS `Promotions`, " _
                                         & " GET_LK(CST_BEER, 2,'Yes_NO') AS `Beer`, GET_LK(CST_CIGARRETES, 2,'Yes_NO') AS `Cigarretes`, " _
                                          & " GET_LK(CST_FF_MODULE, 2,'Yes_NO') AS `F.F.`, GET_LK(CST_FF_PREPARED_ONSITE, 2,'Yes_NO') AS `P Onsite`, " _
                                         & " GET_LK(CREDIT_CARD_BANK, 2,'Yes_NO') As `T Cred`, GET_LK(SERV_ATM, 2,'Yes_NO') As `Cajero`, "

                        Case 4
                        Case Else
                    End Select


                    SqlCadena += " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & c & " ,2) As Dist " _
                             & " FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID " _
                             & " AND VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID & " And (CR.TACTIC_ID = 0 Or CR.TACTIC_ID = " & Active_TACTIC_ID & ") " _
                             & " And CR.FR_OUTL_ID = " & myOutlID _
                             & " left Join " _
                             & " ( Select OUTL_ID, HOURS_OPEN_MON_FRI, HOURS_OPEN_SAt, HOURS_OPEN_SUN, GAS_CREDIT_PCT, GAS_CREDIT_DAYS, WSH_VOL, OIL_CHANGE_VOL, P3_VOL, Credit_Card_Bank, SERV_ATM, SERV_KIOSK, SERV_RESTAURANT, " _
                             & " DSL_BSNS_CREDIT_DAYS, DSL_BSNS_CREDIT_PCT, " _
                             & " CST_MERCH_RATE, CST_FF_MODULE, CST_PROMOTION_RATE, CST_BEER, CST_CIGARRETES, HOURS_CST_NOT_OFRD, CST_FF_PREPARED_ONSITE  " _
                             & " FROM OUTL " _
                             & " WHERE OUTL_ID NOT IN (SELECT OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & ") UNION " _
                             & " SELECT OUTL_ID, HOURS_OPEN_MON_FRI, HOURS_OPEN_SAt, HOURS_OPEN_SUN, GAS_CREDIT_PCT, GAS_CREDIT_DAYS, WSH_VOL, OIL_CHANGE_VOL, P3_VOL, Credit_Card_Bank, SERV_ATM, SERV_KIOSK, SERV_RESTAURANT, " _
                             & " DSL_BSNS_CREDIT_DAYS, DSL_BSNS_CREDIT_PCT, " _
                             & " CST_MERCH_RATE, CST_FF_MODULE, CST_PROMOTION_RATE, CST_BEER, CST_CIGARRETES, HOURS_CST_NOT_OFRD, CST_FF_PREPARED_ONSITE " _
                             & " FROM OUTL_TAC WHERE TACTIC_ID= " & Active_TACTIC_ID & " ) AS myOUTL On VVSR_TAC.OUTL_ID = myOUTL.OUTL_ID " _
                             & " WHERE(VVSR_TAC.Calc_Vol > 0)   And REF_PROD =" & Product.ComboBox.SelectedValue & " And myOUTL." & _TA_list & " Order by VVSR_TAC.MERCH_SCR Desc "

                Case Else

            End Select

            Dim det As String = ""
            If Model = "JPCST" Then det = " Or VVSR.Ref_Prod=2"


            Dim odDatAdapter As DataSet
            odDatAdapter = New DataSet

            odDatAdapter = BD.queryDataSet(SqlCadena)

            Dim total_records = odDatAdapter.Tables(0).Rows.Count


            Dim dt As New DataTable()
            ' The averages row takes the result's schema. Its Brand label is how FilaPromedios
            ' finds it again after a sort, so the "Averages" text must match that function.
            Dim r = odDatAdapter.Tables(0).NewRow()
            r("Brand") = "Averages"
            r("Name") = "Trade Area"
            Dim o
            ' i runs from 0 to Count - 6, which covers columns 4 through Count - 2: every measure
            ' from column 4 on except the final Dist. With the 20 columns of view 0 that is
            ' columns 4 to 18.
            For i As Integer = 0 To odDatAdapter.Tables(0).Columns.Count - 6
                ' Text columns are skipped and stay empty in the averages row; only value-typed
                ' columns get an average.
                If odDatAdapter.Tables(0).Columns(i + 4).DataType.IsValueType = True Then
                    ' Column names are quoted with backticks because the aliases contain spaces
                    ' and symbols such as % and #; nulls and values not above 0 are left out of
                    ' the average.
                    Dim filtro = "(`" & odDatAdapter.Tables(0).Columns(i + 4).ColumnName.ToString & "` > 0) And (`" & odDatAdapter.Tables(0).Columns(i + 4).ColumnName.ToString & "` IS Not Null)"
                    o = odDatAdapter.Tables(0).Compute("AVG(`" & odDatAdapter.Tables(0).Columns(i + 4).ColumnName.ToString & "`)", filtro)
                    If Not IsDBNull(o) Then
                        ' Int(o + 0.5) rounds half up, so 1234.5 becomes 1235 and 1234.4 becomes
                        ' 1234; when no row qualifies, Compute returns DBNull and the cell gets 0.
                        r(i + 4) = Int(o + 0.5)
                    Else
                        r(i + 4) = 0
                    End If
                Else

                End If
            Next
            ' Added last, so the averages row is the final grid row until a header sort moves it.
            ' Because this row always exists, Rows(0) in the sizing code below has a row to
            ' measure even when the query returns nothing.
            odDatAdapter.Tables(0).Rows.Add(r)
            With DataGridView1
                ' Clearing the columns first lets the grid regenerate them from the new table,
                ' since each view and product yields a different column set.
                .Columns.Clear()
                .DataSource = odDatAdapter.Tables(0)
            End With


            ' General view: each header group gets a colour and the score columns get tooltips;
            ' cell colours then compare volumes with their left neighbour and scores with the
            ' averages row.
            If Indice = 0 Then

                Dim MyDataGridView As DataGridView = DataGridView1

                ' Primero desactivamos los estilos visuales en los encabezados.
                MyDataGridView.EnableHeadersVisualStyles = False

                ' Ahora ya podemos cambiar los colores de las columnas
                ' a nuestro gusto.
                MyDataGridView.Columns(4).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                MyDataGridView.Columns(5).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
                MyDataGridView.Columns(6).HeaderCell.Style.BackColor = System.Drawing.Color.Tomato
                MyDataGridView.Columns(7).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
                MyDataGridView.Columns(8).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
                MyDataGridView.Columns(9).HeaderCell.Style.BackColor = System.Drawing.Color.Black
                MyDataGridView.Columns(9).HeaderCell.Style.ForeColor = System.Drawing.Color.White

                MyDataGridView.Columns(10).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                MyDataGridView.Columns(10).ToolTipText = "Residential Support"

                MyDataGridView.Columns(11).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                MyDataGridView.Columns(11).ToolTipText = "Traffic"

                MyDataGridView.Columns(12).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
                MyDataGridView.Columns(12).ToolTipText = "Facilities"

                MyDataGridView.Columns(13).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
                MyDataGridView.Columns(13).ToolTipText = "Brand acceptance"

                MyDataGridView.Columns(14).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
                MyDataGridView.Columns(14).ToolTipText = "Brand concept"

                MyDataGridView.Columns(15).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
                MyDataGridView.Columns(15).ToolTipText = "Price"

                MyDataGridView.Columns(16).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
                MyDataGridView.Columns(16).ToolTipText = "Merchandising"

                MyDataGridView.Columns(17).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
                MyDataGridView.Columns(17).ToolTipText = "Area Score"

                MyDataGridView.Columns(18).HeaderCell.Style.BackColor = System.Drawing.Color.Black
                MyDataGridView.Columns(18).HeaderCell.Style.ForeColor = System.Drawing.Color.White
                MyDataGridView.Columns(18).ToolTipText = "operation"

                ' Rows are numbered from 1 in the query's order; the loop stops at Count - 2, so
                ' the averages row gets no rank.
                For j As Integer = 0 To MyDataGridView.Rows.Count() - 2

                    MyDataGridView.Rows(j).Cells(0).Value = j + 1
                Next

                ' Columns 6 to 10 are compared with the column to their left in the same row:
                ' lower is red, higher blue, equal black. For example, Vol Inver 900 and Vol Marca
                ' 950 make Vol Marca blue. Columns 4 and 5 are not coloured.
                For i As Integer = 6 To 10
                    For j As Integer = 0 To MyDataGridView.RowCount() - 2

                        If IsNumeric(MyDataGridView.Item(i, j).Value) Then

                            If NZ(MyDataGridView.Item(i, j).Value, 0) < NZ(MyDataGridView.Item(i - 1, j).Value, 0) Then
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf NZ(MyDataGridView.Item(i, j).Value, 0) > NZ(MyDataGridView.Item(i - 1, j).Value, 0) Then
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        End If
                    Next
                Next
                ' From column 11 on, each cell is compared with the averages row's value in the
                ' same column, red below and blue above; the index test leaves out the last
                ' column, Dist. The averages row is included and equals itself, so it turns black.
                For i As Integer = 11 To MyDataGridView.ColumnCount() - 1
                    For j As Integer = 0 To MyDataGridView.RowCount() - 1

                        If IsNumeric(MyDataGridView.Item(i, j).Value) AndAlso i <> MyDataGridView.ColumnCount() - 1 Then

                            If NZ(MyDataGridView.Item(i, j).Value, 0) < NZ(MyDataGridView.Item(i, MyDataGridView.Rows.Count() - 1).Value, 0) Then
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf NZ(MyDataGridView.Item(i, j).Value, 0) > NZ(MyDataGridView.Item(i, MyDataGridView.Rows.Count() - 1).Value, 0) Then
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        End If
                    Next
                Next

            Else

                ' The other views rank the rows, then compare each numeric cell from column 6 up
                ' to the one before Dist with the averages row.
                Dim MyDataGridView As DataGridView = DataGridView1

                For j As Integer = 0 To MyDataGridView.Rows.Count() - 2

                    MyDataGridView.Rows(j).Cells(0).Value = j + 1
                Next
                ' Columns 4 and 5, Vol Actual and the view's own score, stay uncoloured in these
                ' views.
                For i As Integer = 6 To MyDataGridView.ColumnCount() - 1
                    For j As Integer = 0 To MyDataGridView.RowCount() - 1

                        If IsNumeric(MyDataGridView.Item(i, j).Value) AndAlso i <> MyDataGridView.ColumnCount() - 1 Then

                            If NZ(MyDataGridView.Item(i, j).Value, 0) < NZ(MyDataGridView.Item(i, MyDataGridView.Rows.Count() - 1).Value, 0) Then
                                ' In the Price view (Indice 3), columns after 6 swap the colours:
                                ' below average is blue and above average red. A price of 9.5
                                ' against an average of 10 shows blue.
                                If Indice = 3 And i > 6 Then
                                    MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Blue
                                Else
                                    MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Red
                                End If

                            ElseIf NZ(MyDataGridView.Item(i, j).Value, 0) > NZ(MyDataGridView.Item(i, MyDataGridView.Rows.Count() - 1).Value, 0) Then
                                If Indice = 3 And i > 6 Then
                                    MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Red
                                Else
                                    MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Blue
                                End If
                            Else
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        End If
                    Next
                Next
                If Indice = 2 Then
                End If
            End If

            ' This runs after binding, because headers and formats are set on the columns the new
            ' table generated.
            addSeparadorMiles()

            ' LaFila is the number of rows the form shows without scrolling: one more than the row
            ' count, capped at 25. So 10 grid rows give 11 and 40 give 25.
            Dim LaFila As Integer = IIf(DataGridView1.Rows.Count() + 1 > 25, 25, DataGridView1.Rows.Count() + 1)

            ' Past 25 rows the grid keeps its full height and the form scrolls instead.
            If DataGridView1.Rows.Count() > 25 Then

                AutoScroll = True
            Else
                AutoScroll = False
            End If

            ' The grid is made tall enough for every row, so the form, not the grid, does any
            ' scrolling.
            DataGridView1.Height = DataGridView1.Rows.Count() * DataGridView1.Rows(0).Height
            Dim Altura = DataGridView1.Rows.Count() * DataGridView1.Rows(0).Height + ToolStrip1.Height + 2

            ' Form height is toolbar top + LaFila rows + header height (set to 40 in Load) +
            ' toolbar height + 21. With the toolbar at 0 and 25 high, rows of 22 and 11 visible
            ' rows: 0 + 242 + 40 + 25 + 21 = 328.
            Height = ToolStrip1.Top + LaFila * DataGridView1.Rows(0).Height + DataGridView1.ColumnHeadersHeight + ToolStrip1.Height + 21


            DataGridView1.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' This is outside the Try, so it runs whether or not the build failed.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub
    ''' <summary>
    ''' Rebuilds when the user picks another view, but only after Load has finished; -1 means no
    ''' item is selected.
    ''' </summary>
    Private Sub Entornos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Entornos.SelectedIndexChanged
        If Form_loading = False Then
            Try

                If Not Entornos.SelectedIndex = -1 Then
                    Populate_Grid(Entornos.SelectedIndex, Product.ComboBox.SelectedValue)
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Updates the volume unit on every product change, even during Load, but rebuilds the grid
    ''' only after Load has finished.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Product.SelectedIndexChanged

        ' While the combo box is being bound, SelectedValue can briefly be the DataRowView itself
        ' rather than the id; those events are ignored.
        If Product.ComboBox.SelectedValue.ToString = "System.Data.DataRowView" Then
            Exit Sub

        End If
        ' Needs a PRODS row for the selected id; an empty result throws here, outside any Try.
        my_Vol_unit = BD.QueryView("Select VOL_UNIT From PRODS Where `Ref_Prod`=" & Product.ComboBox.SelectedValue).Rows(0).Item(0)
        TS_LBL_VOL_UNIT.Text = "Volumes are in " & my_Vol_unit

        If Form_loading = False Then

            Text = "Trade Area - EDS: " & myOutlID & " - " & Product.Text
            Try
                If Not Entornos.SelectedIndex = -1 Then
                    Populate_Grid(Entornos.SelectedIndex, Product.ComboBox.SelectedValue)
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' IndiceI is set here and in Populate_Grid, and the header-click recolouring reads it to decide
    ''' whether the Price colour swap applies.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click

        ' Rebuilds the current view for the current product by running its query again, so new
        ' data in the tables appears without changing either selection.
        Try
            If Not Entornos.SelectedIndex = -1 Then
                IndiceI = Entornos.SelectedIndex

                Populate_Grid(Entornos.SelectedIndex, Product.ComboBox.SelectedValue)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Header text comes from Translated_Str of each column name. Integer columns use "###,###,###"
    ''' and Double or Decimal columns use "###,###,###.##", except the four names listed below,
    ''' which show no decimals.
    ''' </summary>
    Sub addSeparadorMiles()

        For i As Integer = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).HeaderText = Translated_Str(DataGridView1.Columns(i).Name)

        Next

        With DataGridView1

            For i As Integer = 0 To DataGridView1.ColumnCount - 1
                If Not .Columns(i).ValueType Is Nothing Then
                    ' Matches any type name containing Int, such as Int32 or Int64. With only #
                    ' placeholders, 1234567 shows as 1,234,567 under a comma-grouping culture, and
                    ' 0 shows as an empty cell.
                    If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                        .Columns(i).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                        If DataGridView1.Columns(i).Name = "Dmd SCR" Or DataGridView1.Columns(i).Name = "Oper SCR" Or DataGridView1.Columns(i).Name = "Area SCR" Or DataGridView1.Columns(i).Name = "BC Scr" Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        Else
                            ' The two # after the point are optional, so 12.5 shows as 12.5 and
                            ' 12.0 as 12.
                            .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Returns the index of the row whose Brand is "Averages", or the last row's index when no row
    ''' matches.
    ''' </summary>
    Private Function FilaPromedios() As Integer
        ' Sorting can move the averages row, so it is located by the label set in Populate_Grid.
        For Each Fila As DataGridViewRow In DataGridView1.Rows
            ' Calling Equals on the literal means an empty or DBNull Brand cell is compared
            ' without throwing.
            If "Averages".Equals(Fila.Cells("Brand").Value) Then Return Fila.Index
        Next
        Return DataGridView1.Rows.Count - 1
    End Function

    ''' <summary>
    ''' This reapplies row numbers and colours after a header click, whose automatic column sort
    ''' reorders the rows; the averages row is found by its Brand label, wherever the sort put it.
    ''' Errors here are dropped without a message.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick

        Try

            ' The averages row is located first, because the renumbering and every comparison
            ' below read it.
            Dim AvIdx As Integer = FilaPromedios()

            ' The General check reads the list's current selection, while the Price check further
            ' down reads IndiceI, the view last built.
            If Entornos.SelectedIndex = 0 Then

                Dim MyDataGridView As DataGridView = DataGridView1

                ' Primero desactivamos los estilos visuales en los encabezados.
                MyDataGridView.EnableHeadersVisualStyles = False

                ' Ahora ya podemos cambiar los colores de las columnas
                ' a nuestro gusto.
                MyDataGridView.Columns(4).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                MyDataGridView.Columns(5).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
                MyDataGridView.Columns(6).HeaderCell.Style.BackColor = System.Drawing.Color.Tomato
                MyDataGridView.Columns(7).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
                MyDataGridView.Columns(8).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
                MyDataGridView.Columns(9).HeaderCell.Style.BackColor = System.Drawing.Color.Black
                MyDataGridView.Columns(9).HeaderCell.Style.ForeColor = System.Drawing.Color.White

                MyDataGridView.Columns(10).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                MyDataGridView.Columns(10).ToolTipText = "Residential Support"

                MyDataGridView.Columns(11).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                MyDataGridView.Columns(11).ToolTipText = "Traffic"

                MyDataGridView.Columns(12).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
                MyDataGridView.Columns(12).ToolTipText = "Facilities"

                MyDataGridView.Columns(13).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
                MyDataGridView.Columns(13).ToolTipText = "Brand acceptance"

                MyDataGridView.Columns(14).HeaderCell.Style.BackColor = System.Drawing.Color.LightSalmon
                MyDataGridView.Columns(14).ToolTipText = "Brand concept"

                MyDataGridView.Columns(15).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
                MyDataGridView.Columns(15).ToolTipText = "Price"

                MyDataGridView.Columns(16).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
                MyDataGridView.Columns(16).ToolTipText = "Merchandising"

                MyDataGridView.Columns(17).HeaderCell.Style.BackColor = System.Drawing.Color.LightBlue
                MyDataGridView.Columns(17).ToolTipText = "Area Score"

                MyDataGridView.Columns(18).HeaderCell.Style.BackColor = System.Drawing.Color.Black
                MyDataGridView.Columns(18).HeaderCell.Style.ForeColor = System.Drawing.Color.White
                MyDataGridView.Columns(18).ToolTipText = "operation"

                For j As Integer = 0 To MyDataGridView.Rows.Count() - 1

                    ' Ranks follow the new displayed order and skip the averages row: rows above
                    ' it get j + 1 and rows below it get j. With the averages row sorted to index
                    ' 0, the row at index 1 becomes rank 1.
                    If j <> AvIdx Then MyDataGridView.Rows(j).Cells(0).Value = If(j < AvIdx, j + 1, j)
                Next

                For i As Integer = 6 To 10
                    For j As Integer = 0 To MyDataGridView.RowCount() - 1
                        ' The averages row is not compared with its own neighbours.
                        If j = AvIdx Then Continue For

                        If IsNumeric(MyDataGridView.Item(i, j).Value) Then

                            If NZ(MyDataGridView.Item(i, j).Value, 0) < NZ(MyDataGridView.Item(i - 1, j).Value, 0) Then
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf NZ(MyDataGridView.Item(i, j).Value, 0) > NZ(MyDataGridView.Item(i - 1, j).Value, 0) Then
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        End If
                    Next
                Next
                For i As Integer = 11 To MyDataGridView.ColumnCount() - 1
                    For j As Integer = 0 To MyDataGridView.RowCount() - 1

                        If IsNumeric(MyDataGridView.Item(i, j).Value) AndAlso i <> MyDataGridView.ColumnCount() - 1 Then

                            ' Same rule as in Populate_Grid, but measured against the row at AvIdx
                            ' instead of the last row, since the sort may have moved it.
                            If NZ(MyDataGridView.Item(i, j).Value, 0) < NZ(MyDataGridView.Item(i, AvIdx).Value, 0) Then
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf NZ(MyDataGridView.Item(i, j).Value, 0) > NZ(MyDataGridView.Item(i, AvIdx).Value, 0) Then
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        End If
                    Next
                Next

            Else
                Dim MyDataGridView As DataGridView = DataGridView1

                For j As Integer = 0 To MyDataGridView.Rows.Count() - 1

                    If j <> AvIdx Then MyDataGridView.Rows(j).Cells(0).Value = If(j < AvIdx, j + 1, j)
                Next
                For i As Integer = 6 To MyDataGridView.ColumnCount() - 1
                    For j As Integer = 0 To MyDataGridView.RowCount() - 1

                        If IsNumeric(MyDataGridView.Item(i, j).Value) AndAlso i <> MyDataGridView.ColumnCount() - 1 Then

                            If NZ(MyDataGridView.Item(i, j).Value, 0) < NZ(MyDataGridView.Item(i, AvIdx).Value, 0) Then
                                ' IndiceI = 3 is the Price view, where the columns after 6 are
                                ' coloured in reverse.
                                If IndiceI = 3 And i > 6 Then
                                    MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Blue
                                Else
                                    MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Red
                                End If

                            ElseIf NZ(MyDataGridView.Item(i, j).Value, 0) > NZ(MyDataGridView.Item(i, AvIdx).Value, 0) Then
                                If IndiceI = 3 And i > 6 Then
                                    MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Red
                                Else
                                    MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Blue
                                End If
                            Else
                                MyDataGridView.Item(i, j).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        End If
                    Next
                Next
                If IndiceI = 2 Then
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
