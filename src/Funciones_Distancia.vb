' Builds convenience-rating rows in the CR table for a tactic. It first links each outlet to
' nearby sites by straight-line distance, then replaces short distances with driving distances
' from Google Directions, an OSRM router or the HERE routing API. Create_CR_withoutProduct drives
' the run: it fills the module tables tbCalcRoute (pairs with coordinates) and tbCalcRouteCR (the
' CR rows to edit). The provider functions read a pair by its index in tbCalcRoute, find the
' matching CR row, and write GM, OSM, HERE, CONV_RATE and OVR_Description into it, so they only
' work after both tables are loaded. Nothing from routing reaches the database until
' BatchUpdate_CR writes the edited rows back, and LatLon_Reference is a scratch table that each
' Populate_ routine empties and refills for one origin outlet.
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.IO

Imports Newtonsoft.Json


Public Module Funciones_Distancia

    ''' <summary>
    ''' Shared by the CR builders; dr_dist keeps the last row either loop touched, and
    ''' Create_CR_withoutProduct reads it again after its loops when no pair needs routing.
    ''' </summary>
    Dim Sql_Strg As String
    Dim dr_dist As DataRow

    ''' <summary>
    ''' Set from the latest Create_CR_withoutProduct call.
    ''' </summary>
    Private MainFormNew As Form
    Private tactic_IDNew As Integer

    ''' <summary>
    ''' tbCalcRoute holds one row per pair to route (fromID with lat1/lon1, ToID with
    ''' LATY_NUM/LONX_NUM); tbCalcRouteCR holds the tactic's CR rows whose CONV_RATE is null, edited
    ''' in memory by the provider functions and saved by BatchUpdate_CR.
    ''' </summary>
    Public tbCalcRoute, tbCalcRouteCR As DataTable

    ''' <summary>
    ''' Runs in three passes: each unchained outlet is linked to every VVSR_PROCESSING site inside a
    ''' radius, tactic outlets are linked to each other, and, only when straight-line mode is off,
    ''' the short pairs are routed and a RUN_ERROR summary is written on the TACTIC row.
    ''' </summary>
    Public Sub Create_CR_withoutProduct(mainForm As Form, pBar As System.Windows.Forms.ToolStripProgressBar, stBar As System.Windows.Forms.ToolStripLabel, tactic_ID As Integer, runMany As Boolean, Language As String)
        ' This sub works the same way as calcNewCR and populate
        ' latlon-reference_4_tactics but it doesn`t depend on a product

        MainFormNew = mainForm

        tactic_IDNew = tactic_ID

        ' Only Tac_Type 2 outlets of this tactic take part; an empty result skips both linking
        ' passes, but the settings below are still read.
        Sql_Strg = "Select * from OUTL_TAC Where Tac_Type=2 and Tactic_ID=" & tactic_ID

        Dim tbOutl_Tac As New DataTable

        tbOutl_Tac = queryDataTable(Sql_Strg)

        Dim drSite As DataRow
        Dim siteDistance As Double
        Dim ActualDist As Single = 0
        Dim routMeth As Boolean
        Dim routingMethod As String

        If tbOutl_Tac.Rows.Count > 0 Then
            For i_address As Integer = 0 To tbOutl_Tac.Rows.Count - 1
                dr_dist = tbOutl_Tac.Rows(i_address)
                ' An outlet that already has non-overridden CR rows for this tactic or tactic 0 is
                ' skipped, so its links are not rebuilt.
                If Not IS_It_Chained(dr_dist("OUTL_ID"), tactic_ID) Then

                    ' Radius for linking this outlet: for JPCST, CI_CURVE 6 gives 20, 7 gives 8
                    ' and anything else 5; for LAGAS, TYPE_LOCATION 6 gives 20 and anything else
                    ' 10. For any other Model, ActualDist keeps the value from the previous
                    ' outlet, 0 for the first.
                    If Model = "JPCST" Then
                        If dr_dist("CI_CURVE") = 6 Then  ' AMUSEMENT_PARK Category?
                            ActualDist = 20
                        ElseIf dr_dist("CI_CURVE") = 7 Then
                            ActualDist = 8
                        Else
                            ActualDist = 5
                        End If

                    ElseIf Model = "LAGAS" Then

                        If dr_dist("TYPE_LOCATION") = 6 Then
                            ActualDist = 20
                        Else
                            ActualDist = 10
                        End If
                    End If

                    ' Refills LatLon_Reference with every site's distance from this outlet; the
                    ' three inserts below must run before the next outlet replaces it.
                    Populate_Latlon_Reference_4_Tactica_without_prod(dr_dist("OUTL_ID"), dr_dist("LATY_NUM"), dr_dist("LONX_NUM"), 0)

                    ' Adds outlet→site and then site→outlet rows for each site within the radius,
                    ' storing the straight-line distance in Conv_Rate, ATCF and ORIG_CR alike.
                    ' INSERT IGNORE makes MySQL skip rows that collide with an existing unique key
                    ' instead of failing. A site at exactly ActualDist is included because of <=.
                    QueryUpdate("INSERT IGNORE  INTO CR (TACTIC_ID, to_outl_id, Conv_Rate,ATCF,ORIG_CR, fr_outl_id) SELECT " & CStr(tactic_ID) & " AS TACTIC_ID, SITE_ID as to_outl_id, Distance  ,Distance,Distance, " &
                                dr_dist.Item("OUTL_ID") & " as fr_outl_id FROM LatLon_Reference Where Distance<=" & ActualDist)

                    QueryUpdate("INSERT IGNORE  INTO CR (TACTIC_ID, fr_outl_id, Conv_Rate,ATCF,ORIG_CR, to_outl_id) SELECT " & CStr(tactic_ID) & " AS TACTIC_ID, SITE_ID as fr_outl_id, Distance ,Distance,Distance, " &
                                 dr_dist.Item("OUTL_ID") & " as to_outl_id FROM LatLon_Reference  Where Distance<=" & ActualDist)

                    ' The self pair gets rating 0; the routing steps below exclude it with
                    ' FR_OUTL_ID <> TO_OUTL_ID.
                    QueryUpdate("insert IGNORE into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate,ATCF,ORIG_CR) Values (" & CStr(tactic_ID) & ", " & dr_dist.Item("OUTL_ID") & ", " & dr_dist.Item("OUTL_ID") & ", 0,0,0)")

                End If
            Next

            ' Every ordered pair of different tactic outlets is checked, so each pair is tested
            ' twice, once in each direction.
            If tbOutl_Tac.Rows.Count > 1 Then
                For i_address As Integer = 0 To tbOutl_Tac.Rows.Count - 1
                    drSite = tbOutl_Tac.Rows(i_address)

                    For i_address2 As Integer = 0 To tbOutl_Tac.Rows.Count - 1
                        dr_dist = tbOutl_Tac.Rows(i_address2)

                        If drSite("OUTL_ID") <> dr_dist("OUTL_ID") Then

                            ' Here the radius comes from the from-side row only, so a pair can be
                            ' linked one way but not the other. Under LAGAS, with A of
                            ' TYPE_LOCATION 6, B not, and the two 15 apart, A→B is inserted (15 <
                            ' 20) but B→A is not (15 ≥ 10). JPCST uses CI_CURVE 2 and 3 here, and
                            ' every Model other than JPCST falls to the TYPE_LOCATION rule.
                            If Model = "JPCST" Then
                                If dr_dist("CI_CURVE") = 2 Then  ' AMUSEMENT_PARK Category?
                                    ActualDist = 12
                                ElseIf dr_dist("CI_CURVE") = 3 Then
                                    ActualDist = 8
                                Else
                                    ActualDist = 5
                                End If

                            Else

                                If dr_dist("TYPE_LOCATION") = 6 Then
                                    ActualDist = 20
                                Else
                                    ActualDist = 10
                                End If
                            End If

                            siteDistance = Distance(Double.Parse(dr_dist("LONX_NUM").ToString), Double.Parse(dr_dist("LATY_NUM").ToString), Double.Parse(drSite("LONX_NUM").ToString), Double.Parse(drSite("LATY_NUM").ToString))
                            ' Strict < here, unlike the <= used against LatLon_Reference, so a
                            ' pair at exactly the radius is left out.
                            If siteDistance < ActualDist Then
                                QueryInsert("insert IGNORE into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate,ATCF,ORIG_CR) Values (" & CStr(tactic_ID) & ", " & dr_dist.Item("OUTL_ID") & ", " & drSite.Item("OUTL_ID") & ", " & siteDistance & ", " & siteDistance & ", " & siteDistance & ")")

                            End If

                        End If
                    Next
                Next

            End If
        End If

        ' AsTheCrowFlies decides whether routing runs at all. routingMethod names the preferred
        ' provider, with the tactic's own setting taking precedence over SETTINGS.DEFAULT_ROUTING,
        ' and it is also spliced in as a CR column name (GM, OSM or HERE) in the updates below.
        routMeth = BD.QueryView("select AsTheCrowFlies from SETTINGS").Rows(0).Item(0)
        routingMethod = NZ(QueryView("Select ROUTING_METHOD From TACTIC Where TACTIC_ID= " & CStr(tactic_ID)).Rows(0).Item(0), "")
        If routingMethod = "" Then
            routingMethod = NZ(QueryView("Select DEFAULT_ROUTING From SETTINGS").Rows(0).Item(0), "")

        End If
        ' A Boolean False compares equal to 0, so routing runs only when straight-line mode is off
        ' and the tactic has outlets. Setting CONV_RATE to null marks a pair for routing; rows
        ' with an override (OVR_CR), self pairs, and pairs whose column for the chosen provider
        ' already holds a value are never marked.
        If tbOutl_Tac.Rows.Count > 0 And routMeth = 0 Then

            ' Short-distance cutoffs on ORIG_CR: JPCST markets whose name contains SAPPORO use ≤
            ' 4.0 and other JPCST markets ≤ 5. Other models use < 5, widened to < 10 when either
            ' end is a TYPE_LOCATION 6 outlet in OUTL or in this tactic's OUTL_TAC.
            If Model = "JPCST" Then
                If Utilities.Market_Name.ToUpper.Contains("SAPPORO") Then
                    QueryUpdate("update CR set CONV_RATE= null  where OVR_CR Is null And ORIG_CR <= 4.0 And FR_OUTL_ID <> TO_OUTL_ID And " & routingMethod & " Is null  And TACTIC_ID= " & CStr(tactic_ID))
                Else
                    QueryUpdate("update CR set CONV_RATE= null  where OVR_CR Is null And ORIG_CR <= 5 And FR_OUTL_ID <> TO_OUTL_ID And " & routingMethod & " Is null  And TACTIC_ID= " & CStr(tactic_ID))

                End If

            Else

                QueryUpdate("update CR set CONV_RATE= null  where OVR_CR Is null And ORIG_CR < 5 And FR_OUTL_ID <> TO_OUTL_ID And " & routingMethod & " Is null  And TACTIC_ID= " & CStr(tactic_ID))
                QueryUpdate("update CR set CONV_RATE= null where OVR_CR Is null And ORIG_CR < 10 And FR_OUTL_ID <> TO_OUTL_ID  And " & routingMethod & " Is null And TACTIC_ID= " & CStr(tactic_ID) &
                            " And ( FR_OUTL_ID in (select outl_id from OUTL where TYPE_LOCATION=6 union select outl_id from OUTL_TAC where TYPE_LOCATION=6 And tactic_id=" & CStr(tactic_ID) & " ) Or  " &
                            "TO_OUTL_ID in (select outl_id from OUTL where TYPE_LOCATION=6 union select outl_id from OUTL_TAC where TYPE_LOCATION=6 And tactic_id=" & CStr(tactic_ID) & " )  ) ")


            End If

            '' CR with OSM Calculation
            Dim CalcCrOsm As String
            ' Collects every marked pair together with both ends' coordinates. The branches put a
            ' tactic outlet (OUTL_TAC) on either side, with the other side in OUTL or OUTL_TAC,
            ' and UNION drops duplicate rows. MySQL names UNION columns after the first SELECT, so
            ' the fourth column is always read as TO_OUTL_ID, and it always equals ToID because
            ' each branch joins EDS on it.
            CalcCrOsm = "SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM " &
                        " (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID " &
                        "FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID where CONV_RATE Is null" & " And OUTL1.TACTIC_ID=  " & CStr(tactic_ID) & "  And   CR.TACTIC_ID= OUTL1.TACTIC_ID ) AS tab1 " &
                        "INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID " &
                        "UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM " &
                        " (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID " &
                        "FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE Is null And CR.TACTIC_ID=  " & CStr(tactic_ID) & ")  AS tab1 " &
                        "INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID And EDS.TACTIC_ID=  " & CStr(tactic_ID) & " UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM " &
                        " (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.TO_OUTL_ID " &
                        "FROM OUTL as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.FR_OUTL_ID where CONV_RATE Is null And CR.TACTIC_ID=  " & CStr(tactic_ID) & ")  AS tab1 " &
                        "INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID And EDS.TACTIC_ID=  " & CStr(tactic_ID) & " UNION SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM " &
                        " (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID " &
                        "FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE Is null" & " And OUTL1.TACTIC_ID=  " & CStr(tactic_ID) & "  And   CR.TACTIC_ID= OUTL1.TACTIC_ID )  " &
                       " AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID UNION" & vbTab &
                       "SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM FROM " &
                       " (SELECT OUTL1.OUTL_ID AS fromID, OUTL1.LATY_NUM as lat1, OUTL1.LONX_NUM as lon1, CR.FR_OUTL_ID " &
                       "FROM OUTL_TAC as OUTL1 INNER JOIN CR ON OUTL1.OUTL_ID=CR.TO_OUTL_ID where CONV_RATE Is null" & " And OUTL1.TACTIC_ID=  " & CStr(tactic_ID) & "  And   CR.TACTIC_ID= OUTL1.TACTIC_ID ) AS tab1 " &
                        "INNER JOIN OUTL_TAC AS EDS ON EDS.OUTL_ID=tab1.FR_OUTL_ID  And EDS.TACTIC_ID=  " & CStr(tactic_ID) & ""
            tbCalcRoute = QueryView(CalcCrOsm)
            ' Loads the same marked rows as editable DataRows; the provider functions locate a
            ' pair here by fr_outl_id=fromID and to_outl_id=ToID, and a pair with no match is
            ' never written.
            CalcCrOsm = "select TACTIC_ID,FR_OUTL_ID,TO_OUTL_ID,CONV_RATE,GM, ORIG_CR, HERE, OSM ,OVR_Description from CR where CONV_RATE Is null " & " And TACTIC_ID= " & CStr(tactic_ID) & " "
            tbCalcRouteCR = QueryView(CalcCrOsm)

            ' With no pair to route, dr_dist still holds the last row visited by the loops above,
            ' and the message appears only if that outlet is not chained.
            If tbCalcRoute.Rows.Count = 0 Then

                If Not IS_It_Chained(dr_dist("OUTL_ID"), tactic_ID) Then
                    MsgBox("There are not any Convenience Ratings in CR.  Probaly because there Is Not any OUTL/Store within a 5" + " miles radius.")
                End If

            Else


                ' Provider order per routingMethod: GM tries Google, OSRM, then HERE; OSM tries
                ' OSRM, Google, then HERE; HERE tries HERE, OSRM, then Google. Any other value
                ' routes nothing and leaves the rows as loaded. A provider that fails may already
                ' have written ORIG_CR and a description into the row, and a later provider that
                ' succeeds overwrites CONV_RATE and its own distance column.
                For i_address2 As Integer = 0 To tbCalcRoute.Rows.Count - 1

                    ' GMap.NET points feed the OSRM and HERE calls; the GoogleDirections points
                    ' below feed CalcGoogle.
                    Dim p1 As New GMap.NET.PointLatLng(tbCalcRoute.Rows(i_address2).Item("lat1"), tbCalcRoute.Rows(i_address2).Item("lon1"))
                    Dim p2 As New GMap.NET.PointLatLng(tbCalcRoute.Rows(i_address2).Item("LATY_NUM"), tbCalcRoute.Rows(i_address2).Item("LONX_NUM"))


                    Try
                        Dim p1_1 As New GoogleDirections.LatLng(tbCalcRoute.Rows(i_address2).Item("lat1"), tbCalcRoute.Rows(i_address2).Item("lon1"))

                        Dim p2_2 As New GoogleDirections.LatLng(tbCalcRoute.Rows(i_address2).Item("LATY_NUM"), tbCalcRoute.Rows(i_address2).Item("LONX_NUM"))
                        If routingMethod = "GM" Then
                            If CalcGoogle(p1, p2, i_address2, p1_1, p2_2) = True Then


                            ElseIf calcNewOSM_2021(p1, p2, i_address2, tbCalcRoute.Rows(i_address2).Item("fromID"), tbCalcRoute.Rows(i_address2).Item("TO_OUTL_ID")) = True Then

                            Else

                                If calcHere(p1, p2, i_address2) Then

                                Else
                                    ' Reached only after every provider returned False. Setting
                                    ' CONV_RATE equal to ORIG_CR is what the RUN_ERROR check below
                                    ' counts as a pair that kept straight-line distance.
                                    Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address2).Item("fromID") & " And to_outl_id=" & tbCalcRoute.Rows(i_address2).Item("ToID"))


                                    If rows.Length > 0 Then

                                        ' To avoid null values  to be updated
                                        Dim dr2 As DataRow = rows(0)
                                        dr2("CONV_RATE") = NZ(dr2("ORIG_CR"), 0)
                                        dr2("OVR_Description") = "All routing methods failed"


                                    End If
                                End If
                            End If

                        ElseIf routingMethod = "OSM" Then

                            ' The column is looked up here as FromID; DataRow column lookup
                            ' ignores case, so it reads the same fromID value as the other
                            ' branches.
                            If calcNewOSM_2021(p1, p2, i_address2, tbCalcRoute.Rows(i_address2).Item("FromID"), tbCalcRoute.Rows(i_address2).Item("TO_OUTL_ID")) = True Then

                            ElseIf CalcGoogle(p1, p2, i_address2, p1_1, p2_2) = True Then

                            Else

                                If calcHere(p1, p2, i_address2) Then

                                Else
                                    Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address2).Item("fromID") & " And to_outl_id=" & tbCalcRoute.Rows(i_address2).Item("ToID"))


                                    If rows.Length > 0 Then

                                        ' To avoid null values  to be updated
                                        Dim dr2 As DataRow = rows(0)
                                        dr2("CONV_RATE") = NZ(dr2("ORIG_CR"), 0)
                                        dr2("OVR_Description") = "All routing methods failed"

                                    End If

                                End If
                            End If

                        ElseIf routingMethod = "HERE" Then
                            ' calcHere has no handler of its own, so a network or XML error jumps
                            ' straight to the Catch and the OSRM and Google fallbacks are not
                            ' tried for this pair.
                            If calcHere(p1, p2, i_address2) Then

                            Else
                                If calcNewOSM_2021(p1, p2, i_address2, tbCalcRoute.Rows(i_address2).Item("fromID"), tbCalcRoute.Rows(i_address2).Item("TO_OUTL_ID")) = True Then

                                ElseIf CalcGoogle(p1, p2, i_address2, p1_1, p2_2) = True Then

                                Else

                                    Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address2).Item("fromID") & " And to_outl_id=" & tbCalcRoute.Rows(i_address2).Item("ToID"))


                                    If rows.Length > 0 Then

                                        ' To avoid null values  to be updated
                                        Dim dr2 As DataRow = rows(0)
                                        dr2("CONV_RATE") = NZ(dr2("ORIG_CR"), 0)
                                        dr2("OVR_Description") = "All routing methods failed"

                                    End If
                                End If


                            End If

                        End If
                    Catch ex As Exception
                        ' Any exception from a provider call ends the attempts for this pair: a
                        ' message box shows it, and the row falls back to ORIG_CR with the error
                        ' text in OVR_Description.
                        MsgBox(ex.Message)
                        Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address2).Item("fromID") & " And to_outl_id=" & tbCalcRoute.Rows(i_address2).Item("ToID"))


                        If rows.Length > 0 Then

                            ' To avoid null values  to be updated
                            Dim dr2 As DataRow = rows(0)
                            dr2("CONV_RATE") = NZ(dr2("ORIG_CR"), 0)
                            dr2("OVR_Description") = "routing Error Catch -" & ex.Message

                        Else
                        End If


                    End Try
                    ' Progress uses the zero-based index, so with 4 pairs the label reads 0, 25,
                    ' 50 and 75 percent; DoEvents lets the form repaint between the network calls.
                    stBar.Text = "Conv. Rate " & CStr(Math.Round((i_address2 / (tbCalcRoute.Rows.Count) * 100), 1)) & "%"
                    Application.DoEvents()

                Next
                ' Writes every edited row in one adapter pass; rows no provider touched stay
                ' unchanged and are not sent.
                BatchUpdate_CR(tbCalcRouteCR, 0)

                ' The checks run in order and the first match wins. A short pair (ORIG_CR < 5)
                ' still null without an override reports failed routing; otherwise a short pair
                ' whose CONV_RATE equals ORIG_CR reports that straight-line distance was kept;
                ' otherwise RUN_ERROR is cleared.
                If QueryView("Select  count(*) From CR Where FR_OUTL_ID<>TO_OUTL_ID And  ORIG_CR<5 And TACTIC_ID=" & CStr(tactic_ID) & " And (CONV_RATE Is null And OVR_CR Is null)").Rows(0).Item(0) > 0 Then
                    QueryUpdate("UPDATE TACTIC Set RUN_ERROR='It seems like some sites didn`t route properly.' WHERE TACTIC_ID=" & CStr(tactic_ID))
                ElseIf QueryView("Select  count(*) From CR Where ORIG_CR<5 and FR_OUTL_ID<>TO_OUTL_ID And TACTIC_ID=" & CStr(tactic_ID) & " And (CONV_RATE = ORIG_CR And OVR_CR Is null)").Rows(0).Item(0) > 0 Then
                    QueryUpdate("UPDATE TACTIC SET RUN_ERROR='It seems like some sites kept ATCF routing.' WHERE TACTIC_ID=" & CStr(tactic_ID))
                Else
                    QueryUpdate("UPDATE TACTIC SET RUN_ERROR=''  WHERE TACTIC_ID=" & CStr(tactic_ID))
                End If

            End If

        Else


        End If


    End Sub

    ''' <summary>
    ''' Routes a pair with GMap.NET's OpenStreetMap provider and scores the matching tbCalcRouteCR
    ''' row. It returns True only when the route has non-zero length, is not shorter than ORIG_CR,
    ''' and starts and ends within 0.1 (by Distance1) of the requested points. Each rejection except
    ''' the zero-length one writes ORIG_CR into CONV_RATE with a reason.
    ''' </summary>
    Public Function calcOSM(start As GMap.NET.PointLatLng, [end] As GMap.NET.PointLatLng, i_address2 As Integer, start1 As GoogleDirections.LatLng, end1 As GoogleDirections.LatLng) As Boolean

        Dim p2 As GMap.NET.MapRoute = GMap.NET.MapProviders.OpenStreetMapProvider.Instance.GetRoute(start, [end], False, False, 0)

        If p2 IsNot Nothing Then

            Dim connectRoute As New GMap.NET.WindowsForms.GMapRoute(p2.Points, "My route")

            Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address2).Item("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i_address2).Item("ToID"))

            If rows.Length > 0 Then

                ' To avoid null values  to be updated
                Dim dr2 As DataRow = rows(0)

                If connectRoute.Distance = 0 Then
                    Return False
                End If
                ' GMapRoute.Distance is in kilometres and 0.6214 converts to miles. An 8.0 km
                ' route gives 4.97 miles, so a pair with ORIG_CR 5.00 is rejected, since the
                ' driving distance cannot be shorter than the straight line.
                If Math.Round(dr2!ORIG_CR, 2) > Math.Round(connectRoute.Distance * 0.6214, 2) Then
                    dr2("CONV_RATE") = NZ(dr2.Item("ORIG_CR"), 0)
                    dr2("OSM") = connectRoute.Distance * 0.6214
                    dr2("OVR_Description") = "Error: OSM Routing distance should not be less than ATCF"
                    Return False
                End If
                ' The route's first and last points must lie near the requested ends, so a route
                ' whose ends are far from the outlets is rejected even though its length is
                ' recorded in OSM.
                Dim Small_lat As GMap.NET.PointLatLng = p2.Points(0)
                Dim Small_lat2 As GMap.NET.PointLatLng = p2.Points(p2.Points.Count - 1)
                Dim dist1 As Single = Distance1(Small_lat.Lat, Small_lat.Lng, start.Lat, start.Lng)
                Dim dist2 As Single = Distance1(Small_lat2.Lat, Small_lat2.Lng, [end].Lat, [end].Lng)
                If dist1 > 0.1 Then

                    dr2("OSM") = connectRoute.Distance * 0.6214
                    dr2("CONV_RATE") = dr2("ORIG_CR")
                    dr2("OVR_Description") = "OSM initial point is at: " & dist1 & " Km from start point"

                    Return False

                ElseIf dist2 > 0.1 Then

                    dr2("OSM") = connectRoute.Distance * 0.6214
                    dr2("CONV_RATE") = dr2("ORIG_CR")
                    dr2("OVR_Description") = "OSM End point is at: " & dist2 & " Km from end point"

                    Return False
                Else
                    dr2("OSM") = connectRoute.Distance * 0.6214
                    dr2("CONV_RATE") = connectRoute.Distance * 0.6214

                End If

                Return True

            End If
        Else

        End If

        Return False

    End Function

    ''' <summary>
    ''' Routes with the Google Directions wrapper and scores the matching row; when no tbCalcRouteCR
    ''' row matches, it returns False without calling the service.
    ''' </summary>
    Public Function CalcGoogle(start As GMap.NET.PointLatLng, [end] As GMap.NET.PointLatLng, i_address2 As Integer, start1 As GoogleDirections.LatLng, end1 As GoogleDirections.LatLng) As Boolean


        Dim dir As GoogleDirections.Route
        Dim routeDir As GoogleDirections.RouteDirections


        Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address2).Item("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i_address2).Item("ToID"))


        If rows.Length > 0 Then

            ' To avoid null values  to be updated
            Dim dr2 As DataRow = rows(0)

            routeDir = New GoogleDirections.RouteDirections("YOUR_GOOGLE_API_KEY")
            dir = routeDir.GetRoute(False, New GoogleDirections.Location() {New GoogleDirections.Location(start1), New GoogleDirections.Location(end1)})
            If dir Is Nothing Then
                dr2("CONV_RATE") = NZ(dr2.Item("ORIG_CR"), 0)
                dr2("OVR_Description") = "Error: GM routing failed."

                Return False
            Else
                Dim distance As Integer = 0
                Dim st As Integer = 0


                ' Keeps the shortest leg rather than summing legs, with the first leg seeding the
                ' minimum. With no legs, distance stays 0, which is rejected below unless ORIG_CR
                ' is 0.
                For Each leg In dir.Legs

                    If st = 0 Then
                        distance = leg.Distance
                    Else
                        If leg.Distance < distance Then
                            distance = leg.Distance

                        End If
                    End If
                    st += 1

                Next

                ' 0.000621371 is miles per metre: 8047 m gives 5.00 miles, so ORIG_CR 5.12 is
                ' rejected while 4.80 is accepted. GM and CONV_RATE then keep the unrounded value.
                Dim dis As Double = Math.Round(distance * 0.000621371, 2)
                If Math.Round(dr2!ORIG_CR, 2) > dis Then
                    dr2("CONV_RATE") = NZ(dr2.Item("ORIG_CR"), 0)
                    dr2("OVR_Description") = "Error: GM Routing distance cannot be less than ATCF distance"
                    dr2("GM") = distance * 0.000621371
                    Return False

                End If

                dr2("GM") = distance * 0.000621371
                dr2("CONV_RATE") = distance * 0.000621371

            End If

            Return True

        End If

        Return False

    End Function

    ''' <summary>
    ''' Applies the same scoring as CalcGoogle, building its own LatLng points from the GMap.NET
    ''' ones and passing True as GetRoute's first argument. Any exception is swallowed, and paths
    ''' that reach End Function without a Return yield False, the Boolean default.
    ''' </summary>
    Public Function New_Google_2021(start As GMap.NET.PointLatLng, [end] As GMap.NET.PointLatLng, i_address2 As Integer) As Boolean

        Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address2).Item("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i_address2).Item("ToID"))


        If rows.Length > 0 Then

            ' To avoid null values  to be updated
            Dim dr2 As DataRow = rows(0)
            Dim distance As Integer = 0
            Dim st As Integer = 0


            Dim newStart As New GoogleDirections.LatLng(start.Lat, start.Lng)
            Dim newend As New GoogleDirections.LatLng([end].Lat, [end].Lng)
            Dim routeDir As GoogleDirections.RouteDirections
            Dim dir As GoogleDirections.Route

            Try


                routeDir = New GoogleDirections.RouteDirections("YOUR_GOOGLE_API_KEY")
                dir = routeDir.GetRoute(True, New GoogleDirections.Location() {New GoogleDirections.Location(newStart), New GoogleDirections.Location(newend)})
                If dir Is Nothing Then
                    dr2("CONV_RATE") = NZ(dr2.Item("ORIG_CR"), 0)
                    dr2("OVR_Description") = "Error: No routing performed."

                    Return False
                Else

                    For Each leg In dir.Legs
                        If st = 0 Then

                            distance = leg.Distance
                        Else

                            If leg.Distance < distance Then

                                distance = leg.Distance
                            End If
                        End If
                        st += 1

                    Next

                    Dim dis As Double = Math.Round(distance * 0.000621371, 2)
                    If Math.Round(dr2!ORIG_CR, 2) > dis Then
                        dr2("CONV_RATE") = NZ(dr2.Item("ORIG_CR"), 0)
                        dr2("OVR_Description") = "Error: GM Routing distance cannot be less than ATCF distance"
                        dr2("GM") = distance * 0.000621371
                        Return False

                    End If

                    dr2("GM") = distance * 0.000621371
                    dr2("CONV_RATE") = distance * 0.000621371

                    Return True

                End If
            Catch ex As Exception

            End Try


        End If


    End Function

    ''' <summary>
    ''' Calls the HERE routing API for the shortest car route with traffic off and scores the
    ''' matching row from the response's Route Summary. Declared without a return type, so it
    ''' returns an Object holding a Boolean; a failed download or parse is thrown to the caller,
    ''' since there is no handler here.
    ''' </summary>
    Public Function calcHere(start As GMap.NET.PointLatLng, [end] As GMap.NET.PointLatLng, i_address2 As Integer)


        Dim reader As XmlReader
        Dim str As String = "https://route.api.here.com/routing/7.2/calculateroute.xml?app_id=YOUR_HERE_APP_ID&app_code=YOUR_HERE_APP_CODE&waypoint0=geo!" & start.Lat & "," & start.Lng & "&waypoint1=geo!" & [end].Lat & "," & [end].Lng &
            "&mode=shortest;car;traffic:disabled"

        reader = XmlReader.Create(str)
        'Create the XML Document
        Dim doc As New XmlDocument()

        'Load the Xml file in XmlDocument
        doc.Load(reader)
        Dim st As Integer = 0
        ' Only the document's second top-level node (st = 1) is searched for
        ' Response/Route/Summary.
        For Each node As XmlNode In doc
            If st = 1 Then

                For Each node3 As XmlNode In node.SelectNodes("Response/Route/Summary")
                    Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & tbCalcRoute.Rows(i_address2).Item("fromID") & " and to_outl_id=" & tbCalcRoute.Rows(i_address2).Item("ToID"))
                    If rows.Length > 0 Then

                        ' To avoid null values  to be updated
                        Dim dr2 As DataRow = rows(0)
                        ' Summary Distance is in metres; dividing by 1000 and multiplying by
                        ' 0.62137 gives miles, so 8000 gives 4.97. A rejection here leaves HERE
                        ' empty, unlike the endpoint checks below, which record it.
                        If Math.Round(dr2!ORIG_CR, 2) > DORVANEXRound(CDbl(node3("Distance").InnerText) / 1000.0 * 0.62137, 2) Then
                            dr2("CONV_RATE") = NZ(dr2.Item("ORIG_CR"), 0)
                            dr2("OVR_Description") = "Error:Routing distance cannot be less than ATCF distance"
                            Return False
                        End If
                        Dim st1 As Integer = 0
                        Dim Small_lat, Small_lat2 As GMap.NET.PointLatLng
                        ' Walks every maneuver position across all legs: the first one becomes
                        ' Small_lat and the last one seen becomes Small_lat2, giving the route's
                        ' start and end points.
                        For Each node1 As XmlNode In node.SelectNodes("Response/Route/Leg")

                            Dim Pol As New List(Of GMap.NET.PointLatLng)


                            For Each node2 As XmlNode In node1.SelectNodes("Maneuver")


                                For Each node4 As XmlNode In node2.SelectNodes("Position")

                                    If st1 = 0 Then
                                        Small_lat = New GMap.NET.PointLatLng(node4("Latitude").InnerText, node4("Longitude").InnerText)
                                        st1 += 1
                                    End If

                                    Small_lat2 = New GMap.NET.PointLatLng(node4("Latitude").InnerText, node4("Longitude").InnerText)
                                Next
                            Next
                        Next
                        ' Uses the same 0.1 endpoint tolerance as calcOSM; on success, HERE and
                        ' CONV_RATE get the distance rounded to 3 places.
                        Dim dist1 As Single = Distance1(Small_lat.Lat, Small_lat.Lng, start.Lat, start.Lng)
                        Dim dist2 As Single = Distance1(Small_lat2.Lat, Small_lat2.Lng, [end].Lat, [end].Lng)
                        If dist1 > 0.1 Then

                            dr2("HERE") = DORVANEXRound(CDbl(node3("Distance").InnerText) / 1000.0 * 0.62137, 3)
                            dr2("CONV_RATE") = dr2("ORIG_CR")
                            dr2("OVR_Description") = "Here origination point is at: " & dist1 & " km from the origination site."

                            Return False

                        ElseIf dist2 > 0.1 Then

                            dr2("HERE") = DORVANEXRound(CDbl(node3("Distance").InnerText) / 1000.0 * 0.62137, 3)
                            dr2("CONV_RATE") = dr2("ORIG_CR")
                            dr2("OVR_Description") = "Here End point is at: " & dist2 & " km from the arrival site."

                            Return False

                        Else
                            dr2("HERE") = DORVANEXRound(CDbl(node3("Distance").InnerText) / 1000.0 * 0.62137, 3)
                            dr2("CONV_RATE") = DORVANEXRound(CDbl(node3("Distance").InnerText) / 1000.0 * 0.62137, 3)

                            Return True

                        End If

                    End If
                Next
            End If
            st += 1

        Next

        Return False
    End Function

    ''' <summary>
    ''' Queries the OSRM router for a driving route and scores the row found directly by From_Id and
    ''' TO_ID rather than through tbCalcRoute. OSRM takes each point as longitude,latitude, hence
    ''' that order in the URL. Any exception, including a failed request or a route element with
    ''' fewer than four children, returns False without touching the row.
    ''' </summary>
    Public Function calcNewOSM_2021(start As GMap.NET.PointLatLng, [end] As GMap.NET.PointLatLng, i_address2 As Integer, From_Id As Integer, TO_ID As Integer) As Boolean
        Try

            Dim url As String = "https://router.project-osrm.org/route/v1/driving/" & start.Lng & "," & start.Lat & ";" & [end].Lng & "," & [end].Lat & "?overview=false&alternatives=false&steps=false"
            Dim Matches As System.IO.StreamReader
            Dim TextBoxMatch As String = Nothing
            Dim myWebRequest As System.Net.HttpWebRequest = System.Net.WebRequest.Create(url)
            Dim myWebResponse As System.Net.HttpWebResponse = myWebRequest.GetResponse
            Matches = New System.IO.StreamReader(myWebResponse.GetResponseStream())

            Dim json = Matches.ReadToEnd() 'This holds all the page text 
            Matches.Close()
            myWebResponse.Close()

            ' Wrapping the reply in a single root property lets DeserializeXmlNode build an XML
            ' document, which needs one root; each element of the routes array becomes its own
            ' routes element.
            json = "{ 'root': " & json & " }"


            Dim xml1 = Newtonsoft.Json.JsonConvert.DeserializeXmlNode(json)


            Dim root As System.Xml.XmlElement = xml1.DocumentElement
            Dim OSMelist As XmlNodeList = root.GetElementsByTagName("routes")
            Dim OSMechild As XmlNodeList
            Dim OSMsmall As Double = 0
            Dim OSMList(OSMelist.Count) As String


            ' The fourth child of each routes element is parsed as the route length in metres, and
            ' the smallest is kept. With no routes, OSMsmall stays 0, which is rejected below
            ' unless ORIG_CR is 0.
            For i As Integer = 0 To OSMelist.Count - 1
                OSMechild = OSMelist(i).ChildNodes


                OSMList(i) = (OSMechild(3).InnerText)
                If i = 0 Then
                    OSMsmall = CDbl(OSMList(0))
                Else
                    If CDbl(OSMList(i)) < OSMsmall Then
                        OSMsmall = CDbl(OSMList(i))
                    End If
                End If
            Next

            Dim rows As DataRow() = tbCalcRouteCR.Select("fr_outl_id=" & From_Id & " and to_outl_id=" & TO_ID)


            If rows.Length > 0 Then

                ' To avoid null values  to be updated
                Dim dr2 As DataRow = rows(0)

                ' 1609.34 is metres per mile, so 8046.7 m gives 5.0 miles. Only ORIG_CR is rounded
                ' in the comparison, so an ORIG_CR of 5.004 rounds to 5.00 and is accepted against
                ' 5.0 miles.
                If Math.Round(dr2!ORIG_CR, 2) > OSMsmall / 1609.34 Then

                    dr2("CONV_RATE") = NZ(dr2.Item("ORIG_CR"), 0)
                    dr2("OVR_Description") = "Error:Routing distance cannot be less than ATCF distance"


                    calcNewOSM_2021 = False
                    Exit Function
                End If

                dr2("OSM") = OSMsmall / 1609.34
                dr2("CONV_RATE") = OSMsmall / 1609.34
                calcNewOSM_2021 = True
                Exit Function

            End If


        Catch ex As Exception
            calcNewOSM_2021 = False
            Exit Function
        End Try

        calcNewOSM_2021 = False

    End Function

    ''' <summary>
    ''' Saves the edited CR rows with a parameterized UPDATE keyed on TACTIC_ID, FR_OUTL_ID and
    ''' TO_OUTL_ID. DataAdapter.Update sends it only for rows in the Modified state, and any
    ''' exception makes the method return False.
    ''' </summary>
    Public Function BatchUpdate_CR(dataTable As DataTable, batchSize As Integer) As Boolean
        Try
            Dim connection As String = getConnecionString()
            Using connection1 As MySqlConnection = New MySqlConnection(connection)


                Dim adapter As New MySqlDataAdapter


                ' **
                ' Open the connection.
                ' **
                connection1.Open()

                ' **
                ' Creates and sets up the update command.
                ' **
                adapter.UpdateCommand = New MySqlCommand("UPDATE CR SET GM=@GM,CONV_RATE=@CONV_RATE,HERE=@HERE, OSM=@OSM,OVR_Description=@OVR_Description WHERE TACTIC_ID=@TACTIC_ID and FR_OUTL_ID=@FR_OUTL_ID and TO_OUTL_ID=@TO_OUTL_ID;", connection1)

                ' Each parameter is bound to the same-named DataTable column, so the table passed
                ' in must contain all eight columns, as the CR select that loads tbCalcRouteCR
                ' does.
                adapter.UpdateCommand.Parameters.Add(
                                      "@FR_OUTL_ID",
                                      MySqlDbType.Int32,
                                      11,
                                      "FR_OUTL_ID")

                adapter.UpdateCommand.Parameters.Add(
                                      "@TO_OUTL_ID",
                                      MySqlDbType.Int32,
                                      11,
                                      "TO_OUTL_ID")

                adapter.UpdateCommand.Parameters.Add(
                                      "@TACTIC_ID",
                                      MySqlDbType.Int32,
                                      11,
                                      "TACTIC_ID")

                adapter.UpdateCommand.Parameters.Add(
                      "@CONV_RATE",
                      MySqlDbType.Double,
                      15,
                      "CONV_RATE")

                adapter.UpdateCommand.Parameters.Add(
                      "@GM",
                      MySqlDbType.Double,
                      15,
                      "GM")

                adapter.UpdateCommand.Parameters.Add(
                                      "@HERE",
                                      MySqlDbType.Double,
                                      15,
                                      "HERE")

                adapter.UpdateCommand.Parameters.Add(
                                      "@OSM",
                                      MySqlDbType.Double,
                                      15,
                                      "OSM")

                adapter.UpdateCommand.Parameters.Add(
                                      "@OVR_Description",
                                      MySqlDbType.VarChar,
                                      100,
                                      "OVR_Description")

                ' UpdateRowSource.None skips reading values back into the rows, and an
                ' UpdateBatchSize of 0 lets ADO.NET send the largest batch it can.
                adapter.UpdateCommand.UpdatedRowSource = UpdateRowSource.None
                adapter.UpdateBatchSize = 0

                ' **
                ' Performs the update on the local table.
                ' **
                Dim rowsAffected As Integer = adapter.Update(dataTable)
                connection1.Close()
            End Using
            Return True
        Catch ex As Exception

            Return False

        End Try
    End Function

    ''' <summary>
    ''' Product-bound variant: it takes Tac_Type 2 rows of VVSR_PROCESSING for ref_prod CRProd, uses
    ''' a fixed 5.0 radius, fills only Conv_Rate, and uses plain INSERT rather than INSERT IGNORE.
    ''' </summary>
    Public Sub Create_CR_OrinalCode(CRProd As Integer, tactic_ID As Integer)

        Sql_Strg = "Select * from VVSR_PROCESSING Where Tac_Type=2 and ref_prod=" & CRProd & ";"

        Dim tbOutl_Tac As New DataTable

        tbOutl_Tac = queryDataTable(Sql_Strg)
        If tbOutl_Tac.Rows.Count > 0 Then
            Dim drSite As DataRow
            Dim siteDistance As Double
            For i_address As Integer = 0 To tbOutl_Tac.Rows.Count - 1
                dr_dist = tbOutl_Tac.Rows(i_address)

                Debug.Print(IS_It_Chained(dr_dist("OUTL_ID"), tactic_ID))
                If Not IS_It_Chained(dr_dist("OUTL_ID"), tactic_ID) Then

                    ' Follows the same per-outlet sequence as Create_CR_withoutProduct, but
                    ' LatLon_Reference holds only sites with the same ref_prod.
                    Populate_Latlon_Reference_4_Tactica(dr_dist("OUTL_ID"), dr_dist("LATY_NUM"), dr_dist("LONX_NUM"), CRProd)

                    QueryUpdate("INSERT INTO CR (TACTIC_ID, to_outl_id, Conv_Rate, fr_outl_id) SELECT " & CStr(tactic_ID) & " AS TACTIC_ID, SITE_ID as to_outl_id, Distance As Conv_Rate, " &
                                dr_dist.Item("OUTL_ID") & " as fr_outl_id FROM LatLon_Reference Where Distance<=5.0")

                    QueryUpdate("INSERT INTO CR (TACTIC_ID, fr_outl_id, Conv_Rate, to_outl_id) SELECT " & CStr(tactic_ID) & " AS TACTIC_ID, SITE_ID as fr_outl_id, Distance As Conv_Rate, " &
                                 dr_dist.Item("OUTL_ID") & " as to_outl_id FROM LatLon_Reference  Where Distance<=5.0")


                    QueryUpdate("insert into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & CStr(tactic_ID) & ", " & dr_dist.Item("OUTL_ID") & ", " & dr_dist.Item("OUTL_ID") & ", 0)")

                    Debug.Print("Calculating CR for: " & dr_dist("OUTL_ID") & "Product: " & CRProd)
                End If
            Next

            If tbOutl_Tac.Rows.Count > 1 Then
                For i_address As Integer = 0 To tbOutl_Tac.Rows.Count - 1
                    drSite = tbOutl_Tac.Rows(i_address)

                    For i_address2 As Integer = 0 To tbOutl_Tac.Rows.Count - 1
                        dr_dist = tbOutl_Tac.Rows(i_address2)

                        If drSite("OUTL_ID") <> dr_dist("OUTL_ID") Then

                            siteDistance = Distance(Double.Parse(dr_dist("LONX_NUM").ToString), Double.Parse(dr_dist("LATY_NUM").ToString), Double.Parse(drSite("LONX_NUM").ToString), Double.Parse(drSite("LATY_NUM").ToString))
                            ' A pair is linked only from dr_dist to drSite here; the reverse
                            ' direction comes when the loops swap the two rows.
                            If siteDistance < 5 Then
                                QueryUpdate("insert into CR (TACTIC_ID, fr_outl_id, to_outl_id, Conv_Rate) Values (" & CStr(tactic_ID) & ", " & dr_dist.Item("OUTL_ID") & ", " & drSite.Item("OUTL_ID") & ", " & siteDistance & ")")

                            End If

                        End If
                    Next
                Next

            End If

        End If

        tbOutl_Tac.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True when CR already holds a non-overridden row starting at this outlet for the
    ''' given tactic or for tactic 0. The GROUP BY only collapses duplicates, so all that matters is
    ''' whether any row exists. Declared without a return type, so callers receive an Object holding
    ''' the Boolean.
    ''' </summary>
    Private Function IS_It_Chained(EDS_num As Double, mytacticid As Integer)
        Dim tbEDS As New DataTable
        tbEDS = queryDataTable("Select  CR.FR_OUTL_ID, TACTIC_ID" &
                               "  FROM CR   Where ((CR.FR_OUTL_ID=" & EDS_num & ") AND (TACTIC_ID=" & CStr(mytacticid) & " OR TACTIC_ID=0) And (CR.OVR_CR is null)) GROUP BY CR.FR_OUTL_ID, TACTIC_ID;")
        If tbEDS.Rows.Count > 0 Then
            IS_It_Chained = True
        Else
            IS_It_Chained = False
        End If
        tbEDS.Dispose()
    End Function

    ''' <summary>
    ''' Empties LatLon_Reference first, so only one origin's distances exist at a time. Distances
    ''' come from the server-side GetDistance function, and any null result is set to 0.0, which
    ''' then passes every radius filter.
    ''' </summary>
    Public Sub Populate_Latlon_Reference_4_Tactica(OutletNum As Double, Latitud As Double, Longitud As Double, LatLonProd As Integer)

        QueryUpdate("Delete  from LatLon_Reference;")
        QueryUpdate("insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM)  SELECT VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.LATY_NUM, VVSR_PROCESSING.LONX_NUM  FROM VVSR_PROCESSING  where ref_prod=" & LatLonProd & ";")
        ExecuteQuerytAlter("Update LatLon_Reference Set Distance = GetDistance(" & Latitud & "," & Longitud & ",LATY_NUM,LONX_NUM)")
        QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")

    End Sub

    ''' <summary>
    ''' Same as Populate_Latlon_Reference_4_Tactica, but loads every distinct VVSR_PROCESSING site
    ''' with no ref_prod filter.
    ''' </summary>
    Public Sub Populate_Latlon_Reference_4_Tactica_without_prod(OutletNum As Double, Latitud As Double, Longitud As Double, LatLonProd As Integer)

        QueryUpdate("Delete  from LatLon_Reference;")
        QueryUpdate("insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM)  SELECT distinct VVSR_PROCESSING.OUTL_ID, VVSR_PROCESSING.LATY_NUM, VVSR_PROCESSING.LONX_NUM  FROM VVSR_PROCESSING ")
        ExecuteQuerytAlter("Update LatLon_Reference Set Distance = GetDistance(" & Latitud & "," & Longitud & ",LATY_NUM,LONX_NUM)")
        QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")

    End Sub

    ''' <summary>
    ''' Computes distance in SQL by the spherical law of cosines: ACOS gives the central angle,
    ''' which is converted to degrees, times 60 nautical miles per degree and 1.1515 statute miles
    ''' per nautical mile. The origin's own SITE_ID is excluded, so its Distance stays null until
    ''' the final update makes it 0.0.
    ''' </summary>
    Public Sub Populate_Latlon_Reference(OutletNum As Double, Latitud As Double, Longitud As Double, LatLonProd As Integer)

        QueryUpdate("Delete  from LatLon_Reference;")
        QueryUpdate("insert into LatLon_Reference (SITE_ID, LATY_NUM, LONX_NUM) SELECT VVSR.OUTL_ID As SITE_ID, VVSR.LATY_NUM, VVSR.LONX_NUM  FROM VVSR where ref_prod=" & CStr(LatLonProd))
        QueryUpdate("Update LatLon_Reference  set Distance = (ACOS(SIN(" & Latitud & "* PI() / 180) * SIN(LATY_NUM * PI() / 180) + COS(" & Latitud & "* PI() / 180)  * COS(LATY_NUM * PI() / 180) * COS((" & Longitud & "- LONX_NUM)* PI() / 180)) * 180 / PI()) * 60 * 1.1515 where SITE_ID<>" & OutletNum & ";")
        QueryUpdate("UPDATE LatLon_Reference SET Distance = 0.0 where Distance is null")

    End Sub

    ''' <summary>
    ''' Great-circle distance by the spherical law of cosines on a sphere of radius 3963 miles, with
    ''' 0.01745329252 as π/180 for degrees to radians. Identical inputs return 0 early. Two points
    ''' one degree apart along the second argument with equal first arguments give 0.0174533 × 3963
    ''' ≈ 69.17.
    ''' </summary>
    Public Function Distance1(ByVal fr_lon As Double, ByVal fr_lat As Double, ByVal to_lon As Double, ByVal to_lat As Double) As Double

        Dim dist_value As Double = 0
        Dim temp As Double = 0
        Dim Val As Double = 0.01745329252

        If fr_lon = to_lon Then
            If fr_lat = to_lat Then
                Return 0
            End If
        End If

        'convert the latitude and longitude values to radians
        fr_lat *= Val
        fr_lon *= Val
        to_lat *= Val
        to_lon *= Val

        temp = Math.Sin(fr_lat) * Math.Sin(to_lat) + Math.Cos(fr_lat) * Math.Cos(to_lat) * Math.Cos(to_lon - fr_lon)
        ' Atan2 gives acos(t), between 0 and pi, for either sign of t, including zero.
        dist_value = Math.Atan2(Math.Sqrt(1 - temp * temp), temp)

        dist_value *= 3963
        dist_value = DORVANEXRound(dist_value, 5)

        Return dist_value

    End Function

    ''' <summary>
    ''' Routes between two points with GMap.NET's OpenStreetMap provider. It returns the length in
    ''' miles rounded to 2 places as text, "X" when no route comes back, or the exception message on
    ''' error, so callers must tell the three apart by content.
    ''' </summary>
    Public Function testCR(lat1 As Single, lonx1 As Single, lat2 As Single, lonx2 As Single) As String

        Dim p1 As New GMap.NET.PointLatLng(lat1, lonx1)
        Dim p2 As New GMap.NET.PointLatLng(lat2, lonx2)

        Try
            Dim p3 As GMap.NET.MapRoute = GMap.NET.MapProviders.OpenStreetMapProvider.Instance.GetRoute(p1, p2, False, False, 0)
            If p3 Is Nothing Then
                Return "X"
            End If

            Dim f As Double
            Dim connectRoute As New GMap.NET.WindowsForms.GMapRoute(p3.Points, "My route")
            ' 0.621371192 is miles per kilometre, so a 10 km route returns "6.21".
            f = Math.Round(connectRoute.Distance * 0.621371192, 2)

            Return f.ToString

        Catch ex As Exception

            Return ex.Message

        End Try

    End Function

End Module
