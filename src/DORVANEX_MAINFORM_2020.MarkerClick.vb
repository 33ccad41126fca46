' Handles clicks on map markers by splitting the marker's pipe-separated Tag and branching on its
' first field and on the mouse button. A left click on an outlet runs the action currently shown
' in cboLogoAction. That action can open a detail, photo, chart or street-view form, draw a trade
' area with its summaries on Circle_Overlay, shade demand polygons, or delete the outlet. Left
' clicks on traffic, demographic, temporary and KML markers edit, number or import them. A right
' click opens context menus or sets up the move and remove modes for demographic, traffic,
' distance and polygon markers. Outlet_Clicked and OUTL_POS are parsed once at the top and read by
' the branches; the wait cursor set before the branching is restored at the end or before each
' later early exit.
Imports System
Imports Syncfusion.Windows.Forms.Tools

Imports ZALLALIA.DORVANEX.NET
Imports System.IO
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Windows.Forms.DataVisualization.Charting
Imports ZedGraph
Imports GMap.NET.MapProviders
Imports GMap.NET.Projections
Imports System.Drawing.Drawing2D
Imports Syncfusion.WinForms.Controls

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits RibbonForm


    ''' <summary>
    ''' Tags are read as kind|id|position: "OUTLET|125|7" splits into {"OUTLET","125","7"}, giving
    ''' Outlet_Clicked = 125 and OUTL_POS = 7. Tags containing DISTANCE or POLYGON anywhere (any
    ''' case) leave both values as they were. OUTL_POS is also kept from an earlier click when a tag
    ''' has only two parts.
    ''' </summary>
    Private Sub DORVANEXMap_OnMarkerClick(ByVal item As GMap.NET.WindowsForms.GMapMarker, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.OnMarkerClick
        ' Set before any early exit, so the flag records the click even for markers this handler
        ' then ignores.
        clickOnMarker = True
        ' Markers with no tag or an empty tag carry no kind to branch on, so they are ignored.
        If item.Tag Is Nothing Then
            Exit Sub
        Else
            If item.Tag = "" Then
                Exit Sub
            End If
        End If
        ' The background logo marker and clicks made while outlets are being moved are ignored
        ' too; both exits come before the wait cursor is set, so nothing needs restoring.
        If item.Tag = "BCGMAPLOGO" Then Exit Sub
        If isMoveOutl = True Then Exit Sub

        ' Trimmed before splitting so spaces around the tag do not end up in the kind or the id.
        Dim Marker_Type As String() = item.Tag.ToString().Trim().Split("|"c)
        Dim DR As DataTable

        ' The empty Then branch skips id parsing for distance and polygon markers; their handling
        ' below uses only Marker_Type(0) and the marker itself.
        If item.Tag.ToString().ToUpper().ToString().Contains("DISTANCE") = True Or item.Tag.ToString().ToUpper().ToString().Contains("POLYGON") = True Then
        Else
            ' Demographic ids are stored as the raw text of the second field, while other kinds go
            ' through Val, which turns non-numeric text into 0. Either way, a tag without "|"
            ' makes Marker_Type(1) raise out of this handler.
            If item.Tag.ToString().ToUpper().ToString().Contains("DEMOGRAPHICS") = True Then
                Outlet_Clicked = Marker_Type(1)
                If Marker_Type.Length > 2 Then
                    OUTL_POS = Val(Marker_Type(2))
                End If
            ElseIf item.Tag.ToString().ToUpper().ToString().Contains("SQUARE") = True Then
                ' Square markers end the click here, before the cursor changes.
                Exit Sub
            Else
                Outlet_Clicked = Val(Marker_Type(1))
                If Marker_Type.Length > 2 Then
                    OUTL_POS = Val(Marker_Type(2))
                End If
            End If
        End If


        ' The wait cursor stays on while the action runs. Every Exit Sub below this point resets
        ' it first, and the handler's last statement resets it otherwise.
        Me.Cursor = Cursors.WaitCursor
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' For outlet markers the action comes from the text shown in cboLogoAction, so the
            ' same click can open a form, draw overlays or delete, depending on that selection.
            If Marker_Type(0).ToString().ToUpper() = "OUTLET" Then

                Select Case cboLogoAction.Text

                    ' RO Data picks a form by _AppID, then Model, then Version1 or
                    ' version_RO_FORM. Combinations not listed here, such as Planner with HOCST or
                    ' CLSUPER, open nothing.
                    Case "RO Data"
                        If _AppID = Utilities.AppID.Planner Then
                            If Model = "HOCST" Then
                            ElseIf Model = "CLSUPER" Then
                            ElseIf Model = "JPCST" Then
                                ' Planner forms get the active tactic before iniID only when
                                ' Active_TACTIC_ID is above 0; with tactic 0 they open without it.
                                frmOpenForm = New frmRO_JP_Planner()
                                If Active_TACTIC_ID > 0 Then frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                frmOpenForm.INI(DORVANEXMap, Me)
                                frmOpenForm.iniID(Outlet_Clicked)
                                frmOpenForm.Show(Me)
                            ElseIf Model = "LAGAS" Then
                                ' A Version1 of 11 or more selects the newer gas form; anything
                                ' lower uses frmGasLat.
                                If Version1 >= 11 Then
                                    frmOpenForm = New frmGasLatNew2planner()
                                    If Active_TACTIC_ID > 0 Then frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                Else
                                    frmOpenForm = New frmGasLat()
                                    If Active_TACTIC_ID > 0 Then frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                End If
                            ElseIf Model = "NAGAS" Then
                                frmOpenForm = New frmOnePAGERNorth()
                                If Active_TACTIC_ID > 0 Then frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            Else
                            End If
                        ElseIf _AppID = Utilities.AppID.Analyzer Then
                            If Model = "LAGAS" Then
                                If Version1 >= 11 Then
                                    frmOpenForm = New frmGasLatNew2analyzer()
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                Else
                                    ' For the analyzer, version_RO_FORM picks the layout: 1 gives
                                    ' a survey form (a separate variant when the upper-cased
                                    ' Market_Name matches), 0 gives the two-tab form, and any
                                    ' other value gives the one-page form, which takes only the
                                    ' id.
                                    If version_RO_FORM = 1 Then
                                        If Market_Name.ToUpper = "DORTAVEX" Then
                                            frmOpenForm = New frmGASluanda_Survey()
                                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                            frmOpenForm.Show(Me)
                                        Else
                                            frmOpenForm = New frmLA_GAS_SURVEY()
                                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                            ' Shown without an owner, unlike most forms opened
                                            ' here, so it is not tied to the main window.
                                            frmOpenForm.Show()
                                        End If

                                    ElseIf version_RO_FORM = 0 Then
                                        frmOpenForm = New frmLAGAS_2Tabs()
                                        frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                        frmOpenForm.Show(Me)
                                    Else
                                        Dim Frm1Page As New frmOnePAGER
                                        Frm1Page.iniID(Outlet_Clicked)
                                        Frm1Page.Show()
                                    End If
                                End If
                            ElseIf Model = "JPCST" Then
                                ' For JPCST in the analyzer, 2 selects the one-page form, 0 the
                                ' analyzer form, and any other value the survey form.
                                If version_RO_FORM = 2 Then
                                    Dim FrmJPONE As New frmOnePAGER_JP
                                    FrmJPONE.iniID(Outlet_Clicked)
                                    FrmJPONE.Show()
                                ElseIf version_RO_FORM = 0 Then
                                    frmOpenForm = New frmJP_Analyzer()
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                Else
                                    Dim FR As New frmJP_Survey
                                    FR.iniID(Outlet_Clicked, DORVANEXMap)
                                    FR.Show(Me)
                                End If
                            ElseIf Model = "NAGAS" Then
                                frmOpenForm = New frmOnePAGERNorth()
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            End If

                        ElseIf _AppID = Utilities.AppID.Survey Then
                            If Model = "JPCST" Then
                                ' In the survey application the JP one-page form is chosen by
                                ' version 1, not 2 as in the analyzer.
                                If version_RO_FORM = 1 Then
                                    Dim FrmJPONE1 As New frmOnePAGER_JP
                                    FrmJPONE1.iniID(Outlet_Clicked)
                                    FrmJPONE1.Show()
                                Else
                                    Dim FR1 As New frmJP_Survey
                                    FR1.iniID(Outlet_Clicked, DORVANEXMap)
                                    FR1.Show()
                                End If
                            ElseIf Model = "LAGAS" Then
                                frmOpenForm = New frmLA_GAS_SURVEY()
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)

                            End If

                        End If
                    Case "Photo"
                        Dim frmPhotos As New MyPhotos1
                        frmPhotos.iniID(Outlet_Clicked, DORVANEXMap)
                        ' Owned by the main form and given the outlet id and the map.
                        frmPhotos.Show(Me)


                    ' QUAD needs an AREAS row for the outlet. That row's AREA_ID, together with
                    ' the active tactic, decides which setup call the form gets before INI and
                    ' INI_OUTL.
                    Case "QUAD"
                        Dim f2 As New frmQuad1
                        DR = BD.queryDataTable("Select AREA_ID FROM AREAS Where OUTL_ID=" & Outlet_Clicked)
                        If DR.Rows.Count > 0 Then
                            ' Only the first matching row is used if the outlet has several areas.
                            AREA_ID = DR.Rows(0).Item(0)
                            With f2
                                ' Both positive gives an area inside the tactic, an area alone
                                ' gives a plain area, a tactic alone gives the tactic, and neither
                                ' gives no setup call. For example, AREA_ID 4 with tactic 0 calls
                                ' set_is_an_Area(4).
                                If AREA_ID > 0 And Active_TACTIC_ID > 0 Then
                                    .set_IS_THIS_A_AREA_IN_TACTIC(AREA_ID, Active_TACTIC_ID)
                                ElseIf AREA_ID > 0 Then
                                    .set_is_an_Area(AREA_ID)
                                ElseIf Active_TACTIC_ID > 0 Then
                                    .set_is_a_Tactic(Active_TACTIC_ID)
                                End If

                                .INI(DORVANEXMap)
                                .INI_OUTL(Outlet_Clicked)
                                .Show()
                            End With
                        Else
                            ' With no area row the user is told and the action stops; the cursor
                            ' is reset here because this exit skips the handler's last line.
                            MsgBox("This EDS doesn't have an Area set up.")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If


                    Case "NEW QUAD"
                        Dim f2 As New Frm_Smart_Quad2
                        DR = BD.queryDataTable("Select AREA_ID FROM AREAS Where OUTL_ID=" & Outlet_Clicked)
                        If DR.Rows.Count > 0 Then
                            AREA_ID = DR.Rows(0).Item(0)
                            With f2
                                ' Uses the same area lookup as QUAD, but this form takes the area
                                ' and the outlet in one Quadini call with 1 as the first argument.
                                .Quadini(1, AREA_ID, Outlet_Clicked)
                                .iniMap(DORVANEXMap)
                                .Show()

                            End With
                        Else
                            MsgBox("This EDS doesn't have an Area set up.")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If


                    Case "Trade Area"
                        ' Any exception in the trade-area steps, such as reading Rows(0) of an
                        ' empty result, ends in the message box at the end of this case.
                        Try
                            Dim DT1, DTOutlet As DataTable

                            Dim distance As Double
                            ' TA_Distance is converted only when the unit is KM, by dividing by
                            ' 1.609344 km per mile. For example, 5 KM becomes about 3.107, while 5
                            ' in any other unit stays 5. The summary queries below repeat this
                            ' conversion inline.
                            If My.Settings.TA_UNIT <> "KM" Then
                                distance = My.Settings.TA_Distance
                            Else
                                distance = My.Settings.TA_Distance / 1.609344
                            End If

                            ' TA_Source picks the method: 0 draws a radial circle, 1 uses routing
                            ' by CONV_RATE, and 2 uses the outlet's defined area boundary. Other
                            ' values draw nothing here.
                            Dim TA_source As Integer = My.Settings.TA_Source


                            If TA_source = 0 Then 'radial  Sin Tactic
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Radial T.A."
                                Dim SQL1 As String
                                ' The inner union lists each outlet once: from OUTL unless the
                                ' active tactic has an OUTL_TAC copy, in which case the copy's
                                ' coordinates are used. Filtering on Outlet_Clicked then gives the
                                ' circle's centre.
                                SQL1 = "Select laty_num, lonx_num, OUTL_NAME, OUTL_ID From  (" &
                                "(Select outl_id, laty_num, lonx_num,  p1_br_name,outl_name, type_of_operation, 0 as tac_id " &
                                "from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & ") " &
                                    " UNION " &
                                    " Select outl_id, laty_num, lonx_num,  p1_br_name,outl_name, type_of_operation, TACTIC_ID " &
                                " From OUTL_TAC Where TACTIC_ID = " & Active_TACTIC_ID & " )) As TB1 Where OUTL_ID=" & Outlet_Clicked
                                DTOutlet = BD.QueryView(SQL1)

                                ' The circle is built from the centre's laty_num and lonx_num and
                                ' the converted distance, then tagged "T.A.|<id>" like the other
                                ' trade-area shapes.
                                Dim radialTrack = New GMapPolygon(DrawCircleSCB(
                                    New PointLatLng(DTOutlet.Rows(0).Item("laty_num"), DTOutlet.Rows(0).Item("lonx_num")),
                                    distance), "polygon")
                                With radialTrack
                                    ' Alpha comes from TA_Transparency when it is above 0,
                                    ' otherwise 50. A setting of 0 gives a TA_COLOR fill with
                                    ' alpha 50; 120 gives alpha 120.
                                    .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency > 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                                    .Stroke = New Pen(Color.Black, 3)
                                    .Tag = "T.A.|" & Outlet_Clicked
                                    Circle_Overlay.Polygons.Add(radialTrack)
                                End With

                            ElseIf TA_source = 1 Then 'routing
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Routing T.A."
                                ' With a tactic, reachable outlets come from OUTL and from the
                                ' tactic's OUTL_TAC copies joined on the matching TACTIC_ID, and
                                ' rows with TACTIC_ID 0 are accepted too. Without a tactic only
                                ' TACTIC_ID 0 rows count. In both cases rows need CONV_RATE <=
                                ' distance and are sorted by it, ascending.
                                If Active_TACTIC_ID > 0 Then
                                    DTOutlet = BD.queryDataTable("Select CR.FR_OUTL_ID , CR.TO_OUTL_ID As OUTL_ID,OUTL_NAME, CR.CONV_RATE, LATY_NUM, LONX_NUM  " &
                                        "from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID  " &
                                        "Where CR.FR_OUTL_ID=" & Outlet_Clicked & " and CR.CONV_RATE <= " & distance &
                                        " And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" & Active_TACTIC_ID & ") " &
                                        "UNION  " &
                                        "Select CR.FR_OUTL_ID, CR.TO_OUTL_ID, OUTL_NAME, CR.CONV_RATE, LATY_NUM, LONX_NUM  " &
                                        "from OUTL_TAC Inner Join CR On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID AND OUTL_TAC.TACTIC_ID=CR.TACTIC_ID  " &
                                        "Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & distance & " And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ") " &
                                         "ORDER BY CONV_RATE")
                                ElseIf Active_TACTIC_ID = 0 Then
                                    DTOutlet = BD.queryDataTable("Select CR.FR_OUTL_ID , CR.TO_OUTL_ID As OUTL_ID, OUTL_NAME, CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM  " &
                                        "from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID  " &
                                        "Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & distance & " And CR.TACTIC_ID=0 ORDER BY CONV_RATE")

                                End If

                                ' The reachable outlets go to Draw_Center_Polygon_Hull on
                                ' Circle_Overlay with the trade-area tag and an empty last
                                ' argument; the defined branch passes the outlet id there instead.
                                Draw_Center_Polygon_Hull(DORVANEXMap, True, DTOutlet, Circle_Overlay, "T.A.|" & Outlet_Clicked, "")

                            ElseIf TA_source = 2 Then 'defined
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Defined T.A."

                                ' Defined T.A. keeps outlets whose point(LATY_NUM, LONX_NUM) lies
                                ' inside the BOUNDS stored in AREAS for the clicked outlet and
                                ' that also have a row from the clicked outlet with an accepted
                                ' TACTIC_ID. Base rows that the tactic overrides are left out of
                                ' the first half, so the OUTL_TAC half supplies them.
                                Dim SQL As String = "Select  OUTL_ID ,OUTL_NAME,  OUTL.LATY_NUM, OUTL.LONX_NUM " &
                                                    "from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID  " &
                                         "where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Outlet_Clicked & "), " &
                                         "point( OUTL.LATY_NUM, OUTL.LONX_NUM))  And CR.FR_OUTL_ID=" & Outlet_Clicked & "     And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID &
                                        ") And outl_id Not In (Select outl_id FROM OUTL_TAC WHERE TACTIC_ID=" & Active_TACTIC_ID & ") " &
                                        "UNION  Select  OUTL_ID , OUTL_NAME, LATY_NUM, LONX_NUM from OUTL_TAC Inner Join CR On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID And OUTL_TAC.TACTIC_ID= " & Active_TACTIC_ID &
                                          " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Outlet_Clicked & "), point( LATY_NUM, LONX_NUM))  And CR.FR_OUTL_ID=" & Outlet_Clicked & "   And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ") " &
                                          "ORDER BY LATY_NUM,LONX_NUM"
                                DTOutlet = BD.queryDataTable(SQL)

                                ' An outlet with no boundary, or with no outlets inside it, falls
                                ' back to the routing rule, and the status label changes to show
                                ' that.
                                If DTOutlet.Rows.Count = 0 Then
                                    TS_LBL_STATUS.Visible = True
                                    TS_LBL_STATUS.Text = "Routing T.A."
                                    If Active_TACTIC_ID > 0 Then
                                        Dim sql_ As String = "Select CR.FR_OUTL_ID As FROM_ID, CR.TO_OUTL_ID As OUTL_ID, OUTL_NAME, " &
                                            "CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM  from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                            " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & distance & " And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ") order by CONV_RATE;"
                                        DTOutlet = BD.queryDataTable(sql_)
                                    ElseIf Active_TACTIC_ID = 0 Then
                                        DTOutlet = BD.queryDataTable("Select CR.FR_OUTL_ID As From_ID, CR.TO_OUTL_ID As OUTL_ID," &
                                                        "OUTL_NAME, CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM  " &
                                                        "from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID And CR.Tactic_ID=0  " &
                                                        "Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & distance & "  " &
                                                        "order by CONV_RATE")
                                    End If
                                Else

                                End If
                                ' Draws whichever result the defined query or its routing fallback
                                ' produced, passing the outlet id as the last argument.
                                Draw_Center_Polygon_Hull(DORVANEXMap, True, DTOutlet, Circle_Overlay, "T.A.|" & Outlet_Clicked, Outlet_Clicked)

                            End If

                            ' Builds an IN list of the trade area's ids for the review form. For
                            ' ids 12 and 40 the loop gives "OUTL_ID In (12,40,"; cutting the last
                            ' character and adding ")" yields "OUTL_ID In (12,40)".
                            Dim Where As String = "OUTL_ID In ("
                            For Ido As Integer = 0 To DTOutlet.Rows.Count - 1
                                Where &= DTOutlet.Rows(Ido).Item("OUTL_ID") & ","
                            Next

                            Where = Microsoft.VisualBasic.Left(Where, Len(Where) - 1) & ")"

                            'Define el objeto FRM al iniciar el mismo
                            If My.Settings.TA_REVIEW_RPT And _AppID = Utilities.AppID.Planner Then
                                ' The review form opens only when TA_REVIEW_RPT is on and the app
                                ' is the planner; it receives the clicked id and the IN list.
                                Dim FRM As New FRM_Trade_AREA_VV
                                FRM.IniID(Outlet_Clicked)
                                FRM.TA_LIST(Where)
                                FRM.Show()
                            End If

                            If My.Settings.TA_SUMMARY_RPT Then
                                ' Summary columns come from OUTL_LABEL rows with TA_AVAILABLE = 1,
                                ' in TA_SORT_ORDER. Each NameID is selected under the label found
                                ' in the column named by Language, or in the english column when
                                ' that value is empty.
                                Dim DSUM As DataTable = BD.QueryView("Select NameID, If(" & Language & " = '',english," & Language & ") from OUTL_LABEL where TA_AVAILABLE=1 order by TA_SORT_ORDER")
                                Dim Sumar As String = ""
                                ' Joins the pairs into one select list. Rows (VOL, Volume) and
                                ' (SALES, Sales) give "VOL as 'Volume',SALES as 'Sales'".
                                For Iter As Integer = 0 To DSUM.Rows.Count - 1
                                    If Iter = 0 Then
                                        Sumar = If(Sumar, "") & DSUM.Rows(Iter)(0) & " as '" & DSUM.Rows(Iter)(1) & "'"
                                    Else
                                        Sumar &= "," & DSUM.Rows(Iter)(0) & " as '" & DSUM.Rows(Iter)(1) & "'"

                                    End If

                                Next


                                ' With no available label there is nothing to select, so the
                                ' summary is dropped with a message; the trade area already drawn
                                ' stays on the map.
                                If Sumar.Length = 0 Then
                                    MsgBox("T.A. summary doesn't have any fields selected.")
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End If
                                Dim cadenaSQL As String = ""
                                If TA_source = 2 Then 'Defined
                                    ' Dist is measured from the clicked outlet, using the active
                                    ' tactic's copy of it when there is one.
                                    Dim DTCentre As DataTable = BD.queryDataTable("Select laty_num, lonx_num, outl_name From (Select outl_id, laty_num, lonx_num, outl_name From OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & ") " &
                                        " UNION Select outl_id, laty_num, lonx_num, outl_name From OUTL_TAC Where TACTIC_ID = " & Active_TACTIC_ID & ") As TB1 Where OUTL_ID=" & Outlet_Clicked)
                                    DTOutlet = DTCentre ' the summary's title names the clicked outlet
                                    ' Lists every outlet inside the area's BOUNDS with its
                                    ' GetDistance from the centre as Dist; the constant Row column
                                    ' is 1 on every row.
                                    cadenaSQL = "Select 1 As Row, " & Sumar & ", GetDistance(" & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  As Dist " &
                                    " from OUTL where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Outlet_Clicked & "), " &
                                    "point( OUTL.LATY_NUM, " &
                                    "OUTL.LONX_NUM)) "
                                    DT1 = BD.queryDataTable(cadenaSQL)

                                    ' When no outlet lies inside the boundary, falls back to a
                                    ' radial list. It takes OUTL rows within the converted
                                    ' distance of the centre, left-joined to VVSR_TAC for
                                    ' Active_Product at tactic 0, nearest first.
                                    If DT1.Rows.Count = 0 Then
                                        cadenaSQL = "Select 1 as Row, " & Sumar & ", GetDistance(" & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                        " As Dist " &
                                            " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                        " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=0) " &
                                        " where(GetDistance(" & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(My.Settings.TA_UNIT <> "KM", My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344) & ") " &
                                            " Order by GetDistance(" & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"
                                        DT1 = BD.queryDataTable(cadenaSQL)
                                    End If
                                ElseIf TA_source = 1 Then
                                    If Active_TACTIC_ID > 0 Then
                                        ' The routing summary mirrors the routing drawing query.
                                        ' In the OUTL_TAC half, Sumar's "OUTL." prefixes become
                                        ' "OUTL_TAC.", so qualified label columns read from the
                                        ' tactic copies.
                                        cadenaSQL = "Select 1 as Row, " & Sumar & ", CR.CONV_RATE " &
                                            "from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID  " &
                                            "Where CR.FR_OUTL_ID=" & Outlet_Clicked & " and CR.CONV_RATE <= " & distance &
                                            " And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" & Active_TACTIC_ID & ") " &
                                            "UNION  " &
                                            "Select  1 as Row, " & Sumar.Replace("OUTL.", "OUTL_TAC.") & ", CR.CONV_RATE  " &
                                            "from OUTL_TAC Inner Join CR On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID AND OUTL_TAC.TACTIC_ID=CR.TACTIC_ID  " &
                                            "Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & distance &
                                            " And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ") " &
                                             "ORDER BY CONV_RATE"
                                        DT1 = BD.queryDataTable(cadenaSQL)
                                    ElseIf Active_TACTIC_ID = 0 Then
                                        cadenaSQL = "Select 1 as Row, " & Sumar & ", CR.CONV_RATE " &
                                            "from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID  " &
                                            "Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & distance & " And CR.TACTIC_ID=0 ORDER BY CONV_RATE"
                                        DT1 = BD.queryDataTable(cadenaSQL)
                                    End If


                                Else 'Radial
                                    If Active_TACTIC_ID > 0 Then
                                        ' When TA_Source is 0, DTOutlet still holds the centre row
                                        ' read for the circle, so distances are measured from it.
                                        ' The tactic half aliases OUTL_TAC AS OUTL, so Sumar and
                                        ' the OUTL.LATY_NUM references work unchanged, and the
                                        ' union is ordered by DIST.
                                        cadenaSQL = "Select 1 as Row, " & Sumar & ", GetDistance(" & DTOutlet.Rows(0).Item("laty_num") & ", " & DTOutlet.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                        " As Dist " &
                                            " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                        " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & ") " &
                                        " where(GetDistance(" & DTOutlet.Rows(0).Item("laty_num") & ", " & DTOutlet.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(My.Settings.TA_UNIT <> "KM", My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344) & ") " &
                                        "UNION " &
                                            "Select 1 as Row, " & Sumar & ", GetDistance(" & DTOutlet.Rows(0).Item("laty_num") & ", " & DTOutlet.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                        " As Dist " &
                                        " FROM OUTL_TAC AS OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                        " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & ") " &
                                        " where(GetDistance(" & DTOutlet.Rows(0).Item("laty_num") & ", " & DTOutlet.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(My.Settings.TA_UNIT <> "KM", My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344) & ") " &
                                            " Order by DIST"
                                        DT1 = BD.queryDataTable(cadenaSQL)
                                    Else
                                        ' Without a positive tactic only OUTL is read; VVSR_TAC
                                        ' rows are joined for the current Active_TACTIC_ID and
                                        ' Active_Product, nearest first.
                                        cadenaSQL = "Select 1 as Row, " & Sumar & ", GetDistance(" & DTOutlet.Rows(0).Item("laty_num") & ", " & DTOutlet.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                        " As Dist " &
                                            " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                        " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & ") " &
                                        " where(GetDistance(" & DTOutlet.Rows(0).Item("laty_num") & ", " & DTOutlet.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(My.Settings.TA_UNIT <> "KM", My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344) & ") " &
                                            " Order by GetDistance(" & DTOutlet.Rows(0).Item("laty_num") & ", " & DTOutlet.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"
                                        DT1 = BD.queryDataTable(cadenaSQL)


                                    End If

                                End If

                                ' The title is "<id> | <OUTL_NAME of DTOutlet's first row>". For
                                ' radial and defined sources that row is the clicked outlet; for
                                ' routing it is the first routing row, the one with the lowest
                                ' CONV_RATE. A failure opening the form is shown, and the centre
                                ' marker is still drawn afterwards.
                                Try
                                    Dim fr1 As New frm_TRADE_AREA_Summary
                                    fr1.ini_(Outlet_Clicked, Outlet_Clicked & " | " & DTOutlet.Rows(0).Item("OUTL_NAME"), DT1)
                                    fr1.Show(Me)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If
                            ' The centre is read again, using the tactic copy first when a tactic
                            ' is active, because the drawing and summary steps have replaced
                            ' DTOutlet.
                            If Active_TACTIC_ID > 0 Then

                                Dim SQL As String = "Select * FROM " &
                                    "(SELECT  LATY_NUM, LONX_NUM, OUTL_ID FROM OUTL " &
                                    "WHERE OUTL_ID Not IN " &
                                    "(SELECT Distinct OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID=" & Active_TACTIC_ID & ") " &
                                    " UNION  Select LATY_NUM, LONX_NUM, OUTL_ID FROM OUTL_TAC WHERE TACTIC_ID=" & Active_TACTIC_ID & ") As tbl " &
                                   "WHERE tbl.OUTL_ID =" & Outlet_Clicked
                                DTOutlet = BD.queryDataTable(SQL)

                            Else
                                DTOutlet = BD.queryDataTable("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked)
                            End If

                            ' Item(0) and Item(1) are LATY_NUM and LONX_NUM in both queries above.
                            Dim OutletLocation = New PointLatLng(DTOutlet.Rows(0).Item(0), DTOutlet.Rows(0).Item(1))
                            ' A small circle of radius 0.025 with a green stroke of width 4 marks
                            ' the clicked outlet on top of the trade area. Its fill uses
                            ' TA_Transparency when that is not 0, otherwise 50.
                            Dim track1 = New GMapPolygon(DrawCircleSCB(OutletLocation, 0.025), "Circle")

                            With track1
                                .Stroke.Width = 4
                                .Stroke.Color = Color.Green
                                .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <> 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                            End With

                            Circle_Overlay.Polygons.Add(track1)


                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    Case "Outlet Review"
                        Try
                            ' The gas models LAGAS and NAGAS get OUTLET_REVIEW; every other model
                            ' gets Outlet_ViewerCST. Both receive the id as the selected EDS and
                            ' again with the map.
                            If Model = "LAGAS" Or Model = "NAGAS" Then
                                With New OUTLET_REVIEW
                                    .setselectedEDS_ID(Outlet_Clicked)
                                    .iniID(Outlet_Clicked, DORVANEXMap)
                                    .Show()
                                End With

                            Else
                                With New Outlet_ViewerCST
                                    .setselectedEDS_ID(Outlet_Clicked)

                                    .iniID(Outlet_Clicked, DORVANEXMap)

                                    .Show()
                                End With
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try


                    Case "Vol Chart"
                        ' The volume chart is handed to Utilities.Graph_Tooltip with the outlet id
                        ' and the map.
                        Utilities.Graph_Tooltip(Outlet_Clicked, DORVANEXMap)


                    Case "T.A. Demog."
                        ' Coordinates come from OUTL only, so this case never uses a tactic copy's
                        ' position.
                        Dim DTOutlet As DataTable = BD.queryDataTable("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked)
                        If DTOutlet.Rows.Count = 0 Then
                            MsgBox("No coordinates found for this Outlet")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        Dim distance As Double
                        If My.Settings.TA_UNIT <> "KM" Then
                            distance = My.Settings.TA_Distance
                        Else
                            distance = My.Settings.TA_Distance / 1.609344
                        End If

                        Dim Rt As DataTable
                        ' Sources 0 and 1 both select demand rows within the distance of the
                        ' outlet. Source 2 uses the outlet's AREAS BOUNDS and falls back to the
                        ' same radial rule when nothing lies inside. Any other TA_Source leaves Rt
                        ' as Nothing, which the check below reports.
                        Select Case My.Settings.TA_Source
                            Case 0, 1
                                Rt = BD.queryDataTable("Select *  From D Inner Join D_POLYGONS  On D.DMD_ID=D_POLYGONS.DMD_ID  " _
                                                       & "Where GETDistance( " & DTOutlet.Rows(0).Item(0) & ", " & DTOutlet.Rows(0).Item(1) _
                                                       & ", " &
                                                       " D.LATY_NUM, D.LONX_NUM)<=" & distance)


                            Case 2
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Defined T.A."

                                Rt = BD.queryDataTable("Select *  From D  Inner Join D_POLYGONS  On D.DMD_ID=D_POLYGONS.DMD_ID " &
                                    "Where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Outlet_Clicked & "), " &
                                             "point( D.LATY_NUM, D.LONX_NUM))")
                                If Rt.Rows.Count = 0 Then
                                    TS_LBL_STATUS.Visible = True
                                    TS_LBL_STATUS.Text = "Radial"
                                    Dim sql As String = "Select *  From D Inner Join D_POLYGONS  On D.DMD_ID=D_POLYGONS.DMD_ID  " _
                                                      & "Where GETDistance( " & DTOutlet.Rows(0).Item(0) & ", " & DTOutlet.Rows(0).Item(1) _
                                                      & ", " &
                                                      " D.LATY_NUM, D.LONX_NUM)<=" & distance
                                    Rt = BD.queryDataTable(sql)

                                Else

                                End If
                        End Select

                        If Rt Is Nothing Then
                            MsgBox("uhm!, No demand areas found..." & vbCrLf & " Or maybe Trade Area has Not been defined yet..")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If

                        If Rt.Rows.Count = 0 Then
                            MsgBox("uhm!, No demand areas found..." & vbCrLf & " Or maybe Trade Area has Not been defined yet..")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        Dim secLEV As String = ""
                        Dim coloRC As Color
                        ' Each demand row becomes a hatched polygon coloured by its MED_HH_INC_AMT
                        ' band. For example, 7.5 gives Medio in yellow, exactly 11 gives Medio
                        ' Alto in orange, and 11.5 gives Alto in red.
                        For Ido As Integer = 0 To Rt.Rows.Count - 1
                            Dim valor1 = Rt.Rows(Ido).Item("MED_HH_INC_AMT")
                            ' MED_HH_INC_AMT bands: below 3 gray, 3 to below 6 blue, 6 to below 9
                            ' yellow, 9 to 11 orange, above 11 red.
                            If valor1 < 3 Then 'Bajo Ext
                                secLEV = "Bajo Ext."
                                coloRC = Color.Gray
                            ElseIf valor1 < 6 Then 'low
                                secLEV = "Bajo"
                                coloRC = Color.Blue
                            ElseIf valor1 < 9 Then 'Medium
                                coloRC = Color.Yellow
                                secLEV = "Medio"
                            ElseIf valor1 <= 11 Then 'High
                                coloRC = Color.Orange
                                secLEV = "Medio Alto"
                            ElseIf valor1 > 11 Then 'very high
                                coloRC = Color.Red
                                secLEV = "Alto"
                            End If

                            Dim hatchBrush1 As New HatchBrush(HatchStyle.Percent30, Color.Black, coloRC)
                            Dim olygon_Points As List(Of PointLatLng) = New List(Of PointLatLng)
                            ' COORDS holds comma-separated vertices, each a "lat lon" pair split
                            ' on a space. The pairs are parsed with the invariant culture, so "."
                            ' is the decimal point whatever the user's locale.
                            Dim SplitCoords As Object() = Rt.Rows(Ido).Item("COORDS").Trim.split(", ")
                            ' A pair that fails to parse ends the loop silently; the polygon is
                            ' still built from the vertices read before it.
                            Try
                                For Iddex3 As Integer = 0 To SplitCoords.Length - 1
                                    Dim Indep1 As String() = SplitCoords(Iddex3).trim.split(" ")
                                    olygon_Points.Add(New PointLatLng(Double.Parse(Indep1(0), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(Indep1(1), System.Globalization.CultureInfo.InvariantCulture)))
                                Next
                            Catch ex As Exception
                            End Try
                            Dim polygon As GMapPolygon = New GMapPolygon(olygon_Points, "polygon")
                            With polygon
                                ' Name holds DMD_ID and Tag holds the band with household and
                                ' population counts. Hit testing is on so the polygon responds to
                                ' the mouse, and the polygon goes on the polygons overlay.
                                .Name = Rt.Rows(Ido).Item("DMD_ID")
                                .Stroke = New Pen(Color.Black, 5)
                                .Fill = hatchBrush1
                                .Tag = secLEV & vbCrLf & " HHLDs: " & Rt.Rows(Ido).Item("HSEHLD_CNT") & vbCrLf & " / Pop:" & Rt.Rows(Ido).Item("POPULATION_CNT")
                                .IsHitTestVisible = True

                                polygons.Polygons.Add(polygon)
                            End With
                        Next

                        ' A single refresh after all polygons are added repaints the map.
                        DORVANEXMap.Refresh()

                    Case "Radar"
                        Dim f As New Frm_RADAR_Chart
                        With f
                            .Ini(Outlet_Clicked)
                            .Show()
                        End With
                    Case "Panorama View"
                        Dim f1 As New frmStreetView
                        With f1
                            ' The panorama form takes the outlet's OUTL coordinates as one "lat,
                            ' lon" string.
                            .INI(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0) & ", " &
                                   BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1))
                            .Show()
                        End With
                    Case "DORVANEX STREETVIEW"
                        ' Only available to the DORVANEX company user.
                        If ApplicationEmpresaUser = "DORVANEX" Then
                            ' Opened at the main form's size. After Show, the map is recentred on
                            ' the form's _Latitude and _Longitude.
                            Dim f1 As New NewStreet_View
                            f1.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0),
                                   BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1), Outlet_Clicked)
                            f1.Width = Width
                            f1.Height = Height
                            f1.Show()
                            DORVANEXMap.Position = New PointLatLng(f1._Latitude, f1._Longitude)
                        End If
                    Case "Photo Layout"
                        Dim f1 As New frmPhotoLayoutShow
                        With f1
                            .iniID(Outlet_Clicked)
                            .Show()
                        End With
                    Case "Street View"
                        ' Works like the gated street view above, but for every user.
                        Dim f1 As New NewStreet_View
                        f1.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0),
                                   BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1), Outlet_Clicked)
                        f1.Width = Width
                        f1.Height = Height
                        f1.Show()
                        DORVANEXMap.Position = New PointLatLng(f1._Latitude, f1._Longitude)

                    Case "Delete"
                        ' DefaultButton2 makes No the default answer, so pressing Enter does not
                        ' delete.
                        Dim Answer As MsgBoxResult = MsgBox("Are you sure you want to delete this outlet/store? " & Outlet_Clicked, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, " DELETE ")
                        If Answer = MsgBoxResult.Yes Then
                            ' After the OUTL row is removed, the outlet overlay is cleared and
                            ' reloaded for Active_Product. The outlet combo, the map centre
                            ' (Prev_Center) and the ribbon are then reset.
                            BD.QueryDelete("delete from OUTL where OUTL_ID=" & Outlet_Clicked)
                            Outlet_Overlay.Clear()
                            Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
                            cboOutlets.SelectedIndex = 0
                            DORVANEXMap.Position = Prev_Center
                            DORVANEXMap.Refresh()
                            DORVANEXRibbon.Update()
                            MsgBox("Outlet has been deleted")
                            ' After a delete, the action choice goes back to the combo's first
                            ' entry.
                            cboLogoAction.SelectedIndex = 0
                        End If
                    Case Else

                End Select

            ElseIf Marker_Type(0).ToString().ToUpper() = "POLYGON_VERTICE" Or Marker_Type(0) = "POLYGON" Then
                ' The exact "POLYGON" test on this branch is case-sensitive, unlike the
                ' upper-cased vertex test. The cast requires the marker to be a
                ' MYBCG.NET.GMapMarkerImage.
                currentMarker = CType(item, MYBCG.NET.GMapMarkerImage)

            ElseIf Marker_Type(0).ToString().ToUpper() = "TRAFFIC" Then
                ' In sequence mode each click numbers the next traffic point. Edit_Flujos_Sequence
                ' is incremented before the update, so a counter at 0 writes TC_ORDER 1, along
                ' with Edit_Territory_ID as TC_TERRITORY, for the FLUJOS row whose ID is
                ' Outlet_Clicked.
                If tsbCrearSequence.Checked = True Then
                    Edit_Flujos_Sequence += 1
                    BD.QueryUpdate("update FLUJOS set TC_TERRITORY=" & Edit_Territory_ID & ", TC_ORDER=" & Edit_Flujos_Sequence & " where ID=" & Outlet_Clicked.ToString)
                    Me.Text = "Create TC Seq:" & Edit_Flujos_Sequence

                    ' From 24 on, every click shows this message, but the numbering and the update
                    ' carry on.
                    If Edit_Flujos_Sequence >= 24 Then MsgBox("We reach the Order of 24")
                    Me.Refresh()

                Else
                    Dim FT As New frmEditTraffic
                    With FT
                        .editFlujo(Outlet_Clicked)
                        .Show(Me)
                    End With
                End If
                ' Recorded in both modes as the last traffic marker clicked.
                currentTraffic = CType(item, MYBCG.NET.GMapMarkerImage)

            ElseIf Marker_Type(0).ToString().ToUpper() = "DEMOGRAPHICS" Then
                Dim DF As New FrmEditDemographic
                With DF
                    .editDMD(Outlet_Clicked)
                    .Show(Me)
                End With

            ElseIf Marker_Type(0).ToString().ToUpper() = "TEMP" Then
                If cboLogoAction.Text = "KML" Then
                    ' Temporary markers respond only while the action is KML, passing the tag's
                    ' second field to the input dialog.
                    DORVANEXInputBox.DORVANEXCollectDataInput1("Marker Data", Marker_Type(1).ToString)
                End If

            ElseIf Marker_Type(0).ToString().ToUpper() = "KML" Then
                If cboLogoAction.Text = "KML" Then
                    ' KML import into OUTL runs only for _AppID 1 with the DORVANEX user.
                    If _AppID = Utilities.AppID.Analyzer And ApplicationEmpresaUser = "DORVANEX" Then

                        ' The new id is one above the current maximum. NZ turns the NULL maximum
                        ' of an empty table into 0, so the first outlet gets 1; ID and OUTL_ID
                        ' both take this value.
                        Dim OUTLET_ID As Integer = Class1.NZ(BD.QueryView("Select Max(OUTL_ID) From OUTL;").Rows(0).Item(0), 0) + 1

                        ' Quotes and backslashes in the tooltip text are doubled before going into
                        ' the SQL literals, so O'Hara becomes O''Hara. A missing tooltip gives an
                        ' empty name.
                        Dim Marker_Name As String = If(item.ToolTipText, "").Replace("\", "\\").Replace("'", "''")
                        Dim Sql As String
                        Sql = "Replace Into OUTL (ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM, P1_BR_NAME) " &
                            " values (" & OUTLET_ID & "," & OUTLET_ID & ",'" & Marker_Name & "'," &
                            item.Position.Lat & "," & item.Position.Lng & ",'" & Marker_Name & "');"
                        BD.QueryInsert(Sql)
                        MsgBox("KML Marker data inserted in OUTL...")
                        cboLogoAction.SelectedIndex = 0
                        ' The logo is looked up by tooltip name in Logos_Dir; when no such PNG
                        ' exists, a default file chosen by Model is used.
                        Dim Logo_File As String = Logos_Dir & item.ToolTipText & ".png"
                        If File.Exists(Logo_File) = False Then

                            If Model = "JPCST" Then
                                Logo_File = Logos_Dir & "CVS.png"
                            Else
                                Logo_File = Logos_Dir & "WHITE FLAG.png"
                            End If

                        End If
                        Dim bmp As Bitmap = TryCast(Bitmap.FromFile(Logo_File), Bitmap)
                        Dim Outlet_Marker2 As GMapMarker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(lat, lng), bmp, True)
                        Outlet_Overlay.Markers.Add(Outlet_Marker2)

                        With Outlet_Overlay.Markers(Outlet_Overlay.Markers.Count - 1)
                            ' The tag follows the kind|id|position layout parsed at the top, with
                            ' the marker's index in Outlet_Overlay. Clicking the marker later
                            ' therefore takes the OUTLET branch with OUTL_POS set to that index.
                            .Tag = "OUTLET|" & OUTLET_ID & "|" & (Outlet_Overlay.Markers.Count - 1).ToString
                            .ToolTip = New GMapRoundedToolTip(Outlet_Marker2)
                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            .ToolTipText = item.ToolTipText & vbCrLf & OUTLET_ID
                            .Size = New Size(20, 20)
                            .IsVisible = True
                        End With
                    End If
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            If Marker_Type(0).ToString().ToUpper() = "OUTLET" Then
                ' Right-clicking an outlet opens the CMS_LOGO_Action menu at the screen cursor
                ' position.
                CMS_LOGO_Action.Show(Cursor.Position)

            ElseIf Marker_Type(0).ToString().ToUpper() = "DEMOGRAPHICS" Then
                ' In move mode the demographic id and the marker at OUTL_POS in
                ' Demographics_Overlay are kept for the move. OUTL_POS comes from the tag's third
                ' field, so a tag without one reuses the index left by an earlier click.
                If isMoveDemo Then
                    Demographic_ToMove = Marker_Type(1).ToString
                    currentDemographic = CType(Demographics_Overlay.Markers(OUTL_POS), BCGmapMarkerWithLabel)

                Else
                    ' Outside move mode the move state is cleared. Only the company user checked
                    ' below gets the estimate menu, with the id stored through Val.
                    currentDemographic = Nothing
                    Demographic_ToMove = ""
                    If ApplicationEmpresaUser = "DORVANEX" Then
                        Demographic_ToEstimate = Val(Marker_Type(1))
                        Con_Menu_Demographics.Show(Cursor.Position)
                    End If
                End If
            ElseIf Marker_Type(0).ToString().ToUpper() = "TRAFFIC" Then
                ' ckbxMoveTraffic sets up a move of the marker at OUTL_POS in Traffic_Overlay;
                ' when it is unchecked, all traffic move state is cleared.
                If ckbxMoveTraffic.Checked Then
                    isMoveTraff = True
                    Traffic_ToMove = Val(Marker_Type(1))
                    currentTraffic = CType(Traffic_Overlay.Markers(OUTL_POS), MYBCG.NET.GMapMarkerImage)
                Else
                    isMoveTraff = False
                    Traffic_ToMove = ""
                    currentTraffic = Nothing
                End If

            ElseIf Marker_Type(0).ToString().ToUpper() = "DISTANCE" Then
                ' While distance measuring is on, right-clicking a point removes it from
                ' Dist_Overlay, and Recalc_Dist1 recomputes using the status label and the map.
                If isDistcalc Then
                    Dist_Overlay.Markers.Remove(item)
                    Recalc_Dist1(TS_LBL_STATUS, DORVANEXMap)
                    DORVANEXMap.Refresh()
                End If
            ElseIf Marker_Type(0).ToString().ToUpper() = "POLYGON_VERTICE" Or Marker_Type(0) Like "*POLYGON*" Then
                ' Any kind containing POLYGON reaches here through a case-sensitive Like pattern.
                ' In drawing mode the vertex is removed from the polygons overlay,
                ' RegeneratePolygon rebuilds the shape, and no marker stays selected.
                If Draw_Poly_Flag Then
                    polygons.Markers.Remove(item)
                    RegeneratePolygon(DORVANEXMap)
                    currentMarker = Nothing
                End If

            End If
        End If
        ' Restores the cursor for every path that reaches the end.
        Me.Cursor = Cursors.Default

    End Sub
End Class
