' Handles a click on a map marker by splitting the marker's Tag, a pipe-separated string whose
' first field names the marker kind and whose later fields carry an id and an overlay position.
' The parsed id goes into shared form fields such as Outlet_Clicked and OUTL_POS. For a left click
' on an outlet, the text in cboLogoAction picks the action: opening a detail form chosen by
' application mode, model and form version; drawing a trade area or demographic polygons; opening
' street views; or deleting the outlet. Left clicks on traffic, demographic, temp and KML markers
' edit, sequence or import them. Right clicks open context menus or arm move and removal modes
' that other handlers use through currentMarker, currentTraffic, currentDemographic and the
' overlays in Utilities. The wait cursor set before dispatch is reset at the Exit_Marker label or
' just before an early Exit Sub.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.SqlClient
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Grouping
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Device.Location
Imports System.Drawing.Drawing2D
Imports Syncfusion.GridConverter

Imports ZedGraph
Imports GMap.NET
Imports Newtonsoft.Json
Imports GoogleDirections
Imports GoogleDirections.Enums
Imports ZALLALIA.MYBCG.NET
Imports ZALLALIA.wwwMap
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Imports Catfood.Shapefile
Imports System.Windows.Controls
Imports System.Windows.Integration
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Tags follow a "KIND|id|position" layout. For example, "OUTLET|125|7" gives Str = {"OUTLET",
    ''' "125", "7"}, so Outlet_Clicked becomes 125 and OUTL_POS becomes 7 before any action runs.
    ''' </summary>
    Private Sub DORVANEXMap_OnMarkerClick(item As GMapMarker, e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.OnMarkerClick
        Dim Str() As String
        ' The flag is set before any early exit, so it is true even for markers this handler then
        ' ignores.
        clickOnMarker = True
        ' Untagged or empty-tag markers, the logo marker, and any marker clicked while
        ' Utilities.isMoveOutl is set all leave without changing the cursor, because the wait
        ' cursor is only set further down.
        If item.Tag Is Nothing Or item.Tag = "" Then
            Exit Sub
        ElseIf item.Tag = "BCGMAPLOGO" Then
            Exit Sub
        ElseIf Utilities.isMoveOutl Then
            Exit Sub
        End If

        ' A tag with no pipe yields a one-element array, and every branch below that reads Str(1)
        ' needs at least two fields.
        Str = item.Tag.ToString.Trim.Split("|")
        ' These Contains tests look at the whole upper-cased tag, not just the kind field, and the
        ' first match wins. Distance and polygon markers leave Outlet_Clicked and OUTL_POS at
        ' whatever an earlier click stored.
        If item.Tag.ToString.ToUpper.ToString.Contains("DISTANCE") Or item.Tag.ToString.ToUpper.ToString.Contains("POLYGON") Then
        ElseIf item.Tag.ToString.ToUpper.ToString.Contains("DEMOGRAPHICS") Then
            ' Demographic ids are stored as the raw second field, without Val, so the demographic
            ' edit form below receives the text exactly as it appears in the tag.
            Outlet_Clicked = Str(1)
        ElseIf item.Tag.ToString.ToUpper.ToString.Contains("SQUARE") Then
            ' Square markers are dropped here, before the wait cursor is set, so no cursor reset
            ' is needed.
            Exit Sub
        Else
            ' Val reads the leading number, so "125" gives 125, "125abc" also gives 125, and a
            ' non-numeric field gives 0. OUTL_POS changes only when a third field exists;
            ' otherwise it keeps the previous click's value.
            Outlet_Clicked = Val(Str(1))
            If Str.Length > 2 Then OUTL_POS = Val(Str(2))

        End If

        ' From here on, every path must reach Exit_Marker or reset the cursor itself. Otherwise
        ' the form stays on the wait cursor.
        Me.Cursor = Cursors.WaitCursor
        ' Buttons other than left and right fall straight through to Exit_Marker.
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The kind field is compared case-insensitively. The action is chosen by the combo
            ' box's current text, which must match a Case string exactly, including case and
            ' spacing.
            If Str(0).ToString.ToUpper = "OUTLET" Then
                Select Case cboLogoAction.Text
                    ' The form is chosen by application mode, then Utilities.Model, then version
                    ' settings. In Planner mode, the HOCST and CLSUPER models open nothing.
                    Case "RO Data"
                        ' Each planner branch passes a positive Active_TACTIC_ID to
                        ' set_is_a_Tactic before calling iniID. A tactic id of 0 opens the form
                        ' with only the outlet id.
                        If Utilities._AppID = Utilities.AppID.Planner Then
                            If Utilities.Model = "HOCST" Then

                            ElseIf Utilities.Model = "CLSUPER" Then
                            ElseIf Utilities.Model = "JPCST" Then
                                frmOpenForm = New frmRO_JP_Planner
                                If Utilities.Active_TACTIC_ID > 0 Then
                                    frmOpenForm.set_is_a_Tactic(Utilities.Active_TACTIC_ID)
                                End If
                                frmOpenForm.iniID(Outlet_Clicked)
                                frmOpenForm.Show(Me)
                            ElseIf Utilities.Model = "LAGAS" Then
                                ' A Version1 of 11 or more selects the newer planner form. Any
                                ' lower value opens frmGasLat.
                                If Utilities.Version1 >= 11 Then
                                    frmOpenForm = New frmGasLatNew2planner
                                    If Utilities.Active_TACTIC_ID > 0 Then
                                        frmOpenForm.set_is_a_Tactic(Utilities.Active_TACTIC_ID)
                                    End If
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                Else
                                    frmOpenForm = New frmGasLat
                                    If Utilities.Active_TACTIC_ID > 0 Then
                                        frmOpenForm.set_is_a_Tactic(Utilities.Active_TACTIC_ID)
                                    End If
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                End If
                            ElseIf Utilities.Model = "NAGAS" Then
                                frmOpenForm = New frmOnePAGERNorth
                                If Utilities.Active_TACTIC_ID > 0 Then
                                    frmOpenForm.set_is_a_Tactic(Utilities.Active_TACTIC_ID)
                                End If
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            End If

                        ElseIf Utilities._AppID = Utilities.AppID.Analyzer Then
                            ' Analyzer branches never pass the active tactic to the forms they
                            ' open.
                            If Utilities.Model = "LAGAS" Then
                                If Utilities.Version1 >= 11 Then
                                    frmOpenForm = New frmGasLatNew2analyzer
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                Else
                                    ' version_RO_FORM 1 picks a survey form, using the Dortavex one
                                    ' when the market name matches in any case. 0 picks the
                                    ' two-tab form, and any other value picks frmOnePAGER.
                                    If Utilities.version_RO_FORM = 1 Then
                                        If Utilities.Market_Name.ToUpper = "DORTAVEX" Then
                                            frmOpenForm = New frmGASluanda_Survey
                                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                            frmOpenForm.Show(Me)
                                        Else
                                            frmOpenForm = New frmLA_GAS_SURVEY
                                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                            frmOpenForm.Show()
                                        End If
                                    ElseIf Utilities.version_RO_FORM = 0 Then
                                        frmOpenForm = New frmLAGAS_2Tabs
                                        frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                        frmOpenForm.Show(Me)
                                    Else
                                        Dim ID1 As New frmOnePAGER
                                        ID1.iniID(Outlet_Clicked)
                                        ID1.Show()


                                    End If
                                End If
                            ElseIf Utilities.Model = "JPCST" Then
                                ' For JPCST in Analyzer mode, a version_RO_FORM of 2 opens the JP
                                ' one-pager and 0 opens the analyzer form. Any other value opens
                                ' the survey form with the map.
                                If Utilities.version_RO_FORM = 2 Then
                                    Dim ID1 As New frmOnePAGER_JP

                                    ID1.iniID(Outlet_Clicked)
                                    ID1.Show()
                                ElseIf Utilities.version_RO_FORM = 0 Then
                                    frmOpenForm = New frmJP_Analyzer
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)

                                Else
                                    Dim JP As New frmJP_Survey
                                    JP.iniID(Outlet_Clicked, DORVANEXMap)
                                    JP.Show(Me)
                                End If
                            ElseIf Utilities.Model = "NAGAS" Then
                                frmOpenForm = New frmOnePAGERNorth
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)

                            End If

                        ElseIf Utilities._AppID = Utilities.AppID.Survey Then
                            ' In Survey mode, only the JPCST model opens a form. A version_RO_FORM
                            ' of 1 opens the one-pager, and any other value opens the survey form.
                            If Utilities.Model = "JPCST" Then
                                If Utilities.version_RO_FORM = 1 Then
                                    Dim FRM_SL As New frmOnePAGER_JP
                                    FRM_SL.iniID(Outlet_Clicked)
                                    FRM_SL.Show()

                                Else
                                    Dim JP As New frmJP_Survey
                                    JP.iniID(Outlet_Clicked, DORVANEXMap)
                                    JP.Show()
                                End If
                            End If
                        End If
                    Case "Photo"
                        Dim ID1 As New MyPhotos1
                        ID1.iniID(Outlet_Clicked, DORVANEXMap)
                        ID1.Show(Me)
                    ' Only the first AREAS row for the outlet is used, and its id is stored in the
                    ' shared AREA_ID field.
                    Case "QUAD"
                        Dim Quad As New frmQuad1
                        Dim AREAS As DataTable
                        AREAS = queryDataTable("Select AREA_ID FROM AREAS Where OUTL_ID=" & Outlet_Clicked)
                        If AREAS.Rows.Count > 0 Then
                            AREA_ID = AREAS.Rows(0).Item(0)
                            With Quad

                                ' The first true test wins: an area inside the active tactic, then
                                ' an area alone, then a tactic alone. With an AREA_ID of 0 and no
                                ' tactic, none of the setters runs. INI receives the map before
                                ' INI_OUTL receives the outlet.
                                If AREA_ID > 0 And Utilities.Active_TACTIC_ID > 0 Then
                                    .set_IS_THIS_A_AREA_IN_TACTIC(AREA_ID, Utilities.Active_TACTIC_ID)
                                ElseIf AREA_ID > 0 Then
                                    .set_is_an_Area(AREA_ID)
                                ElseIf Utilities.Active_TACTIC_ID > 0 Then
                                    .set_is_a_Tactic(Utilities.Active_TACTIC_ID)
                                End If

                                Call .INI(DORVANEXMap)
                                .INI_OUTL(Outlet_Clicked)
                                .Show()
                            End With
                        Else
                            ' The jump goes to Exit_Marker so that the wait cursor is still reset.
                            MsgBox("This EDS doesn't have an Area set up.")
                            GoTo Exit_Marker
                        End If
                    Case "NEW QUAD"
                        Dim Quad As New Frm_Smart_Quad2
                        Dim AREAS As DataTable
                        AREAS = queryDataTable("Select AREA_ID FROM AREAS Where OUTL_ID=" & Outlet_Clicked)
                        If AREAS.Rows.Count > 0 Then
                            AREA_ID = AREAS.Rows(0).Item(0)
                            With Quad
                                ' The literal 1, the outlet's first area id and the outlet id are
                                ' passed together, and the map is attached afterwards.
                                .Quadini(1, AREA_ID, Outlet_Clicked)
                                .iniMap(DORVANEXMap)
                                .Show()
                            End With
                        Else
                            MsgBox("This EDS doesn't have an Area set up.")
                            GoTo Exit_Marker
                        End If
                    Case "Trade Area"
                        ' Any exception in drawing, in the optional reports or in the outlet
                        ' circle is caught here and shown as a message. Control then continues to
                        ' Exit_Marker.
                        Try
                            Dim TradeRow As DataTable
                            Dim tbOUTLET As DataTable
                            Dim StrCond As String = ""
                            Dim TA_Max_Distance As Double

                            TradeRow = Nothing
                            Dim mTAUnit As String
                            ' When the unit setting is exactly "KM", the distance is divided by
                            ' 1.609344 so that the comparisons below use miles. For example,
                            ' 8.04672 KM becomes 5. Any other unit text is taken as already in
                            ' miles.
                            mTAUnit = My.Settings.TA_UNIT
                            If mTAUnit <> "KM" Then
                                TA_Max_Distance = My.Settings.TA_Distance
                            Else
                                TA_Max_Distance = My.Settings.TA_Distance / 1.609344
                            End If
                            Dim TA_Source = My.Settings.TA_Source
                            ' The Radial query reads the outlet's coordinates from its OUTL_TAC
                            ' copy when the outlet belongs to the active tactic, and from OUTL
                            ' otherwise.
                            If TA_Source = 0 Then 'Radial
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Radial T.A."
                                StrCond = "Select laty_num, lonx_num, OUTL_NAME From " & _
                                " (" & _
                                "(Select outl_id, laty_num, lonx_num, " & _
                                " p1_br_name,outl_name, type_of_operation, 0 as tac_id from OUTL" & _
                                " where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & Utilities.Active_TACTIC_ID & ") " & _
                                " UNION " & _
                                " Select outl_id, laty_num, lonx_num, " & _
                                " p1_br_name,outl_name, type_of_operation, TACTIC_ID " & _
                                " From OUTL_TAC Where TACTIC_ID = " & Utilities.Active_TACTIC_ID & _
                                " )) As TB1 Where OUTL_ID=" & Outlet_Clicked
                                ' Rows(0) is read straight away, so an outlet id that matches no
                                ' row raises an exception. The outer Catch shows it and nothing is
                                ' drawn.
                                TradeRow = queryView(StrCond)

                                ' The circle is centred on the outlet, with TA_Max_Distance passed
                                ' to DrawCircleSCB as the radius.
                                Dim CIR_ As New GMapPolygon(Utilities.DrawCircleSCB(New PointLatLng(TradeRow.Rows(0).Item("laty_num"),
                                    TradeRow.Rows(0).Item("lonx_num")), TA_Max_Distance), "polygon")
                                ' A positive transparency setting is used as the alpha value. Zero
                                ' or a negative value falls back to 50.
                                CIR_.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency > 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                                CIR_.Stroke = New Pen(Color.Black, 3)
                                ' The "T.A.|id" tag links this polygon to the outlet it was drawn
                                ' for.
                                CIR_.Tag = "T.A." & "|" & Outlet_Clicked
                                Utilities.Circle_Overlay.Polygons.Add(CIR_)
                            ElseIf TA_Source = 1 Then 'RoutingGoogle
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Routing T.A."
                                ' With a tactic, the UNION adds tactic copies from OUTL_TAC,
                                ' matched on the same TACTIC_ID as the CR row. A tactic id that is
                                ' neither positive nor 0 runs neither query, so TradeRow stays
                                ' Nothing.
                                If Utilities.Active_TACTIC_ID > 0 Then
                                    TradeRow = queryDataTable("Select CR.FR_OUTL_ID, CR.TO_OUTL_ID,OUTL_NAME, " &
                                                              "CR.CONV_RATE, LATY_NUM, LONX_NUM " &
                                                              " from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                              " Where CR.FR_OUTL_ID=" & Outlet_Clicked &
                                                              " and CR.CONV_RATE <= " & TA_Max_Distance &
                                                              " And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" &
                                                              Utilities.Active_TACTIC_ID & ") UNION " &
" Select CR.FR_OUTL_ID, CR.TO_OUTL_ID, OUTL_NAME, CR.CONV_RATE, LATY_NUM, LONX_NUM " &
" from OUTL_TAC Inner Join CR On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID AND OUTL_TAC.TACTIC_ID=CR.TACTIC_ID " &
" Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & TA_Max_Distance &
" And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Utilities.Active_TACTIC_ID &
") ORDER BY CONV_RATE")
                                ElseIf Utilities.Active_TACTIC_ID = 0 Then
                                    TradeRow = queryDataTable("Select CR.FR_OUTL_ID, CR.TO_OUTL_ID,OUTL_NAME, " &
                                                              "CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM " &
                                                              " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                              " Where CR.FR_OUTL_ID=" & Outlet_Clicked &
                                                              " And CR.CONV_RATE <= " & TA_Max_Distance &
                                                              " And CR.TACTIC_ID=0 ORDER BY CONV_RATE")
                                End If
                                ' The whole CR result set goes to Draw_Center_Polygon_Hull with an
                                ' empty last argument. The user-defined source below passes the
                                ' outlet id in that position instead.
                                Call Draw_Center_Polygon_Hull(DORVANEXMap, True, TradeRow, Utilities.Circle_Overlay,
                                                              "T.A." & "|" & Outlet_Clicked, "")
                            ElseIf TA_Source = 2 Then 'DefinedByUser
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Defined T.A."
                                TradeRow = queryDataTable("Select  OUTL_ID ,OUTL_NAME,  OUTL.LATY_NUM, OUTL.LONX_NUM from OUTL " &
                                                                "Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID  " &
                                                                "where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" &
                                                          Outlet_Clicked & "), point( OUTL.LATY_NUM, OUTL.LONX_NUM))  " &
                                                          "And CR.FR_OUTL_ID=" & Outlet_Clicked &
                                                          "     And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Utilities.Active_TACTIC_ID &
                                                          ") And outl_id Not In (Select outl_id FROM OUTL_TAC WHERE TACTIC_ID=" & Utilities.Active_TACTIC_ID & ")" &
                                                          " UNION  Select  OUTL_ID , OUTL_NAME, LATY_NUM, LONX_NUM from OUTL_TAC " &
                                                          "Inner Join CR On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID And OUTL_TAC.TACTIC_ID= " & Utilities.Active_TACTIC_ID &
                                                          " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" &
                                                          Outlet_Clicked & "), point( LATY_NUM, LONX_NUM))  " &
                                                          "And CR.FR_OUTL_ID=" & Outlet_Clicked &
                                                          "     And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Utilities.Active_TACTIC_ID &
                                                          ") ORDER BY LATY_NUM,LONX_NUM")

                                ' When no area is stored or no outlet falls inside it, the code
                                ' falls back to the routing query, and the status label reports
                                ' routing instead.
                                If TradeRow.Rows.Count = 0 Then
                                    TS_LBL_STATUS.Visible = True
                                    TS_LBL_STATUS.Text = "Routing T.A."
                                    ' The fallback routing query with a tactic reads only OUTL,
                                    ' unlike the routing branch above, which also unions the
                                    ' OUTL_TAC copies.
                                    If Utilities.Active_TACTIC_ID > 0 Then
                                        TradeRow = queryDataTable("Select CR.FR_OUTL_ID, CR.TO_OUTL_ID, OUTL_NAME, " &
                                                                  "CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM " &
                                                                  " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                                  " Where CR.FR_OUTL_ID=" & Outlet_Clicked &
                                                                  " And CR.CONV_RATE <= " & TA_Max_Distance &
                                                                  " And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" &
                                                                  Utilities.Active_TACTIC_ID & ") order by CONV_RATE;")
                                    ElseIf Utilities.Active_TACTIC_ID = 0 Then
                                        TradeRow = queryDataTable("Select CR.FR_OUTL_ID, CR.TO_OUTL_ID,OUTL_NAME, " &
                                                                  "CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM " &
                                                                  " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                                  " Where CR.FR_OUTL_ID=" & Outlet_Clicked &
                                                                  " And CR.CONV_RATE <= " & TA_Max_Distance &
                                                                  " And CR.TACTIC_ID=0 order by CONV_RATE")
                                    End If
                                End If

                                Call Draw_Center_Polygon_Hull(DORVANEXMap, True, TradeRow, Utilities.Circle_Overlay,
                                                          "T.A." & "|" & Outlet_Clicked, Outlet_Clicked)
                            End If
                            ' The review form opens only when the review setting is on and the
                            ' application is in Planner mode.
                            If My.Settings.TA_REVIEW_RPT = True And Utilities._AppID = Utilities.AppID.Planner Then
                                Dim TA_REVIEW As New FRM_Trade_AREA_VV
                                TA_REVIEW.IniID(Outlet_Clicked)
                                TA_REVIEW.Show()

                            End If
                            ' The summary's column list comes from the OUTL_LABEL rows marked
                            ' TA_AVAILABLE, in TA_SORT_ORDER order. Each label uses the column
                            ' named by Utilities.Language, or the english column when that column
                            ' is empty.
                            If My.Settings.TA_SUMMARY_RPT = True Then
                                Dim tba_feilds As DataTable
                                tba_feilds = BD.QueryView("Select NameID, If(" & Utilities.Language & " = '',english," & Utilities.Language & ") from OUTL_LABEL where TA_AVAILABLE=1 order by TA_SORT_ORDER")
                                Dim TRADEAREA_FIELDS As String = ""
                                ' The list is built as comma-separated "NameID as 'label'" pairs.
                                ' For example, rows (OUTL_NAME, Name) and (VOL, Volume) give
                                ' "OUTL_NAME as 'Name',VOL as 'Volume'".
                                For x As Integer = 0 To tba_feilds.Rows.Count - 1
                                    If x = 0 Then
                                        TRADEAREA_FIELDS &= tba_feilds.Rows(x)(0) & " as '" & tba_feilds.Rows(x)(1) & "'"

                                    Else
                                        TRADEAREA_FIELDS &= "," & tba_feilds.Rows(x)(0) & " as '" & tba_feilds.Rows(x)(1) & "'"
                                    End If

                                Next
                                ' With no labels, the jump skips the summary and also skips the
                                ' outlet circle drawn at the end of this case.
                                If TRADEAREA_FIELDS.Length = 0 Then
                                    MsgBox("T.A. summary doesn't have any fields selected.")
                                    GoTo Exit_Marker

                                End If
                                Dim StrQuery As String = ""

                                If TA_Source = 2 Then 'DefinedByUser
                                    ' Every summary query starts with "1 As Row" and the label
                                    ' fields, so NameID values must be valid column expressions
                                    ' against OUTL and the joined VVSR_TAC. Distances here are
                                    ' measured from the clicked outlet, using the active
                                    ' tactic's copy of it when there is one.
                                    Dim DTCentre As DataTable = BD.queryDataTable("Select laty_num, lonx_num, outl_name From (Select outl_id, laty_num, lonx_num, outl_name From OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & Utilities.Active_TACTIC_ID & ") " &
                                        " UNION Select outl_id, laty_num, lonx_num, outl_name From OUTL_TAC Where TACTIC_ID = " & Utilities.Active_TACTIC_ID & ") As TB1 Where OUTL_ID=" & Outlet_Clicked)
                                    TradeRow = DTCentre ' the summary's title names the clicked outlet
                                    ' The first attempt lists the outlets inside the area bounds,
                                    ' each with its distance from the centre outlet.
                                    StrQuery = "Select 1 As Row, " & TRADEAREA_FIELDS & ", GetDistance(" _
                                                         & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) " & _
                                                         " As Dist " & _
                                                         " from OUTL where " & _
                                                              " ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" &
                                                          Outlet_Clicked & "), point( OUTL.LATY_NUM, " &
                                                          "OUTL.LONX_NUM)) "
                                    tbOUTLET = queryDataTable(StrQuery)
                                    ' When the area holds no outlets, the summary falls back to a
                                    ' radius around the centre. It joins VVSR_TAC on
                                    ' Active_Product with tactic 0 and converts KM to miles in the
                                    ' same way as TA_Max_Distance.
                                    If tbOUTLET.Rows.Count = 0 Then
                                        StrQuery = "Select 1 as Row, " & TRADEAREA_FIELDS & ", GetDistance(" _
                                                         & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " & _
                                                          " As Dist " & _
                                                          " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " & _
                                                          " And VVSR_TAC.Ref_Prod=" & Utilities.Active_Product & " And VVSR_TAC.Tactic_ID=0) " & _
                                                          " where(GetDistance(" & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < "
                                        If mTAUnit <> "KM" Then
                                            StrQuery = StrQuery & My.Settings.TA_Distance & ") " &
                                                " Order by GetDistance(" & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"
                                        Else
                                            StrQuery = StrQuery & (My.Settings.TA_Distance / 1.609344) & ") " &
                                                " Order by GetDistance(" & DTCentre.Rows(0).Item("laty_num") & ", " & DTCentre.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"
                                        End If

                                        tbOUTLET = queryDataTable(StrQuery)
                                    End If

                                ElseIf TA_Source = 1 Then 'RoutingGoogle
                                    If Utilities.Active_TACTIC_ID > 0 Then
                                        tbOUTLET = queryDataTable("Select 1 as Row, " & TRADEAREA_FIELDS & ", CR.CONV_RATE from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                                 " Where CR.FR_OUTL_ID=" & Outlet_Clicked &
                                                                 " and CR.CONV_RATE <= " & TA_Max_Distance &
                                                                 " And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" &
                                                                 Utilities.Active_TACTIC_ID & ") UNION " &
                                                                 " Select  1 as Row, " & TRADEAREA_FIELDS.Replace("OUTL.", "OUTL_TAC.") & ", CR.CONV_RATE " &
                                                                 " from OUTL_TAC Inner Join CR On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID" &
                                                                 " AND OUTL_TAC.TACTIC_ID=CR.TACTIC_ID " &
                                                                 " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & TA_Max_Distance &
                                                                 " And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Utilities.Active_TACTIC_ID &
                                                                 ") ORDER BY CONV_RATE")
                                    ElseIf Utilities.Active_TACTIC_ID = 0 Then
                                        tbOUTLET = queryDataTable("Select 1 as Row, " & TRADEAREA_FIELDS & ", CR.CONV_RATE " &
                                                                  " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                                  " Where CR.FR_OUTL_ID=" & Outlet_Clicked &
                                                                  " And CR.CONV_RATE <= " & TA_Max_Distance &
                                                                  " And CR.TACTIC_ID=0 ORDER BY CONV_RATE")
                                    End If
                                Else
                                    If Utilities.Active_TACTIC_ID > 0 Then
                                        ' With a tactic, both halves join VVSR_TAC on the active
                                        ' product and tactic. The second half aliases OUTL_TAC as
                                        ' OUTL so the same label expressions work, and the union
                                        ' is ordered by the Dist alias.
                                        StrQuery = "Select 1 as Row, " & TRADEAREA_FIELDS & ", GetDistance(" _
                                                         & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " & _
                                                         " As Dist " & _
                                                         " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " & _
                                                         " And VVSR_TAC.Ref_Prod=" & Utilities.Active_Product & " And VVSR_TAC.Tactic_ID=" & Utilities.Active_TACTIC_ID & ") " & _
                                                         " where(GetDistance(" & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < "

                                        ' Both branches compare against the same radius in miles:
                                        ' the raw setting when the unit is not "KM", or the
                                        ' setting divided by 1.609344 when it is.
                                        If mTAUnit <> "KM" Then
                                            StrQuery = StrQuery & My.Settings.TA_Distance & ") " &
                                                "UNION " &
                                                "Select 1 as Row, " & TRADEAREA_FIELDS & ", GetDistance(" _
                                                        & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " & _
                                                         " As Dist " & _
                                                        " FROM OUTL_TAC AS OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " & _
                                                         " And VVSR_TAC.Ref_Prod=" & Utilities.Active_Product & " And VVSR_TAC.Tactic_ID=" & Utilities.Active_TACTIC_ID & ") " & _
                                                         " where(GetDistance(" & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & My.Settings.TA_Distance & ") " &
                                                " Order by DIST"

                                        Else
                                            StrQuery = StrQuery & (My.Settings.TA_Distance / 1.609344) & ") " &
                                                "UNION " &
                                                "Select 1 as Row, " & TRADEAREA_FIELDS & ", GetDistance(" _
                                                        & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " & _
                                                         " As Dist " & _
                                                        " FROM OUTL_TAC AS OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " & _
                                                         " And VVSR_TAC.Ref_Prod=" & Utilities.Active_Product & " And VVSR_TAC.Tactic_ID=" & Utilities.Active_TACTIC_ID & ") " & _
                                                         " where(GetDistance(" & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & (My.Settings.TA_Distance / 1.609344) & ") " &
                                                " Order by DIST"

                                        End If
                                    Else
                                        ' Without a tactic, only OUTL is read, and VVSR_TAC is
                                        ' still joined on the current Active_TACTIC_ID.
                                        StrQuery = "Select 1 as Row, " & TRADEAREA_FIELDS & ", GetDistance(" _
                                                         & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " & _
                                                         " As Dist " & _
                                                         " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " & _
                                                         " And VVSR_TAC.Ref_Prod=" & Utilities.Active_Product & " And VVSR_TAC.Tactic_ID=" & Utilities.Active_TACTIC_ID & ") " & _
                                                         " where(GetDistance(" & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < "

                                        If mTAUnit <> "KM" Then
                                            StrQuery = StrQuery & My.Settings.TA_Distance & ") " &
                                                " Order by GetDistance(" & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"

                                        Else
                                            StrQuery = StrQuery & (My.Settings.TA_Distance / 1.609344) & ") " &
                                                " Order by GetDistance(" & TradeRow.Rows(0).Item("laty_num") & ", " & TradeRow.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"
                                        End If
                                    End If

                                    tbOUTLET = queryDataTable(StrQuery)
                                End If
                                ' The summary title joins the outlet id and the name from
                                ' TradeRow's first row, for example "125 | Main St". This inner
                                ' Catch lets the outlet circle below be drawn even when the
                                ' summary fails.
                                Try
                                    Dim FRM_SUMM As New frm_TRADE_AREA_Summary
                                    FRM_SUMM.ini_(Outlet_Clicked, Outlet_Clicked & " | " & TradeRow.Rows(0).Item("OUTL_NAME"), tbOUTLET)
                                    FRM_SUMM.Show(Me)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If

                            ' The marker circle is centred on the OUTL row's coordinates, never on
                            ' a tactic copy. The same query runs twice, once for each coordinate.
                            Dim OutletLoc As New PointLatLng(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0),
                                                      BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1))
                            ' The 0.05 radius draws a small green-edged disc over the outlet. It
                            ' is added to the same overlay as the trade area.
                            Dim DegLoc As New GMapPolygon(Utilities.DrawCircleSCB(OutletLoc, 0.05), "Circle")
                            With DegLoc
                                .Stroke.Width = 4
                                .Stroke.Color = Color.Green
                                ' Unlike the trade-area fill above, any nonzero transparency
                                ' setting is used here. Only 0 falls back to 50.
                                .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <> 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                            End With
                            Utilities.Circle_Overlay.Polygons.Add(DegLoc)

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    Case "Outlet Review"
                        Try

                            ' LAGAS and NAGAS models open OUTLET_REVIEW, and all other models open
                            ' the CST viewer. In both cases, the selected id is set before iniID
                            ' attaches the map.
                            If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                                Dim Outl_in_Model As OUTLET_REVIEW
                                Outl_in_Model = New OUTLET_REVIEW
                                With Outl_in_Model
                                    .setselectedEDS_ID(Outlet_Clicked)
                                    .iniID(Outlet_Clicked, DORVANEXMap)
                                    .Show()
                                End With
                            Else

                                Dim Outl_in_Model As Outlet_ViewerCST
                                Outl_in_Model = New Outlet_ViewerCST
                                With Outl_in_Model
                                    .setselectedEDS_ID(Outlet_Clicked)
                                    .iniID(Outlet_Clicked, DORVANEXMap)
                                    .Show()
                                End With
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)

                        End Try
                    Case "Vol Chart"

                        ' The volume chart is handled by Graph_Tooltip, which receives the outlet
                        ' id and the map.
                        Graph_Tooltip(Outlet_Clicked, DORVANEXMap)

                    Case "T.A. Demog."

                        Dim TradeRow As DataTable
                        Dim tbDemographics As DataTable = Nothing
                        ' The demand areas are measured from the OUTL coordinates. An outlet with
                        ' no row stops the action with a message.
                        TradeRow = queryDataTable("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked)
                        If TradeRow.Rows.Count = 0 Then
                            MsgBox("No coordinates found for this Outlet")
                            GoTo Exit_Marker
                        End If
                        Dim StrCond As String = "" 'Conditional string for the Source (Radial , by routing, predefined.
                        Dim TA_Max_Distance As Double
                        Dim mTAUnit As String
                        mTAUnit = My.Settings.TA_UNIT
                        If mTAUnit <> "KM" Then
                            TA_Max_Distance = My.Settings.TA_Distance
                        Else
                            TA_Max_Distance = My.Settings.TA_Distance / 1.609344
                        End If
                        Dim TA_Source = My.Settings.TA_Source
                        ' Radial and routing sources both select demand areas by straight
                        ' GETDistance from each area's own D.LATY_NUM and D.LONX_NUM, within
                        ' TA_Max_Distance in miles.
                        If TA_Source = 0 Or TA_Source = 1 Then
                            '0-Radial / 1-routing
                            tbDemographics = queryDataTable("Select *  From D Inner Join D_POLYGONS  " &
                                                            "On D.DMD_ID=D_POLYGONS.DMD_ID  Where GETDistance( " &
                                                        TradeRow.Rows(0).Item(0) & ", " & TradeRow.Rows(0).Item(1) &
                                                        ", " & " D.LATY_NUM, D.LONX_NUM)<=" & TA_Max_Distance)
                        ElseIf TA_Source = 2 Then 'Defined by User
                            TS_LBL_STATUS.Visible = True
                            TS_LBL_STATUS.Text = "Defined T.A."

                            ' User-defined areas keep the demand points that lie inside the
                            ' outlet's AREAS bounds. When none are found, the code falls back to
                            ' the radial search.
                            tbDemographics = queryDataTable("Select *  From D " &
                                                         " Inner Join D_POLYGONS  On D.DMD_ID=D_POLYGONS.DMD_ID Where " &
                                                         " ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" _
                                                         & Outlet_Clicked & "), point( D.LATY_NUM, D.LONX_NUM))")

                            If tbDemographics.Rows.Count = 0 Then
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Radial"
                                Dim QueryS = "Select *  From D Inner Join D_POLYGONS  " &
                                                           "On D.DMD_ID=D_POLYGONS.DMD_ID  Where GETDistance( " &
                                                        TradeRow.Rows(0).Item(0) & ", " & TradeRow.Rows(0).Item(1) &
                                                        ", " & " D.LATY_NUM, D.LONX_NUM)<=" & TA_Max_Distance
                                tbDemographics = queryDataTable(QueryS)
                            End If
                        End If

                        ' Source values other than 0, 1 and 2 leave tbDemographics as Nothing.
                        ' Both exits reset the cursor themselves because Exit Sub skips
                        ' Exit_Marker.
                        If tbDemographics Is Nothing Then
                            MsgBox("uhm!, No demand areas found..." & vbNewLine &
                            " Or maybe Trade Area has Not been defined yet..")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        If tbDemographics.Rows.Count = 0 Then
                            MsgBox("uhm!, No demand areas found..." & vbNewLine &
                            " Or maybe Trade Area has Not been defined yet..")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        Dim House_Hold_inc As String = ""
                        Dim DemographicColor As Color
                        ' Each demand area gets a band label and colour from MED_HH_INC_AMT. For
                        ' example, 10 and 11 are orange "Medio Alto", while 11.5 is red "Alto".
                        For x As Integer = 0 To tbDemographics.Rows.Count - 1
                            ' Income bands are: below 3 grey, 3 to below 6 blue, 6 to below 9
                            ' yellow, 9 to 11 orange, above 11 red.
                            If tbDemographics.Rows(x)("MED_HH_INC_AMT") < 3 Then
                                House_Hold_inc = "Bajo Ext."
                                DemographicColor = Color.Gray
                            ElseIf tbDemographics.Rows(x)("MED_HH_INC_AMT") < 6 Then
                                House_Hold_inc = "Bajo"
                                DemographicColor = Color.Blue
                            ElseIf tbDemographics.Rows(x)("MED_HH_INC_AMT") < 9 Then
                                DemographicColor = Color.Yellow
                                House_Hold_inc = "Medio"
                            ElseIf tbDemographics.Rows(x)("MED_HH_INC_AMT") <= 11 Then
                                DemographicColor = Color.Orange
                                House_Hold_inc = "Medio Alto"
                            ElseIf tbDemographics.Rows(x)("MED_HH_INC_AMT") > 11 Then
                                DemographicColor = Color.Red
                                House_Hold_inc = "Alto"
                            End If
                            ' The hatch draws black lines at 30 percent over the band colour, so
                            ' the map beneath stays partly visible.
                            Dim HatchBrush As New HatchBrush(HatchStyle.Percent30, Color.Black, DemographicColor)
                            Dim Points_list As New List(Of PointLatLng)
                            ' COORDS holds comma-separated pairs. The first number of each
                            ' space-separated pair becomes the latitude and the second the
                            ' longitude.
                            Dim CoordsStr() As Object = tbDemographics.Rows(x).Item("COORDS").Trim.split(", ")
                            Try
                                For aa = 0 To CoordsStr.Length - 1
                                    Dim cooStr() As String = CoordsStr(aa).trim.split(" ")
                                    ' The invariant culture makes the decimal point parse the same
                                    ' way on any system locale.
                                    Points_list.Add(New PointLatLng(Double.Parse(cooStr(0), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(cooStr(1), System.Globalization.CultureInfo.InvariantCulture)))
                                Next

                            Catch ex As Exception

                            End Try

                            Dim polygon As New GMapPolygon(Points_list, "polygon")
                            ' The polygon's Name carries DMD_ID. Its Tag holds the band label and
                            ' the household and population counts on separate lines.
                            polygon.Name = tbDemographics.Rows(x)("DMD_ID")
                            polygon.Stroke = New Pen(Color.Black, 5)
                            polygon.Fill = HatchBrush
                            polygon.Tag = House_Hold_inc & vbNewLine & " HHLDs: " & tbDemographics.Rows(x)("HSEHLD_CNT") & vbNewLine _
                                & " / Pop:" & tbDemographics.Rows(x)("POPULATION_CNT")
                            ' IsHitTestVisible lets the polygon receive mouse events on the map.
                            polygon.IsHitTestVisible = True
                            Utilities.polygons.Polygons.Add(polygon)

                        Next

                        ' The map is refreshed once, after all the polygons have been added.
                        Call DORVANEXMap.Refresh()
                    Case "Radar"
                        Dim FRM As New Frm_RADAR_Chart
                        With FRM
                            .Ini(Outlet_Clicked)
                            .Show()
                        End With
                    Case "Panorama View"
                        Dim fwSV As New frmStreetView
                        With fwSV
                            ' This street view takes the location as a single "lat, lng" string,
                            ' built from two identical queries.
                            .INI(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0) & ", " &
                                         BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1))
                            .Show()
                        End With
                    Case "DORVANEX STREETVIEW"
                        ' This view is available only to the DORVANEX user; others get nothing.
                        If Utilities.ApplicationEmpresaUser = "DORVANEX" Then
                            ' The view is sized to match the main form. After it is shown, the map
                            ' recentres on the coordinates the view exposes.
                            Dim fwSVBCG As New frmStreetViewDORVANEX
                            fwSVBCG.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0),
                                        BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1), Outlet_Clicked)
                            fwSVBCG.Width = Me.Width
                            fwSVBCG.Height = Me.Height

                            fwSVBCG.Show()

                            Me.DORVANEXMap.Position = New PointLatLng(fwSVBCG._Latitudes, fwSVBCG._Longitudes)
                        End If
                    Case "Photo Layout"
                        Dim FrmShow As New frmPhotoLayoutShow
                        With FrmShow
                            .iniID(Outlet_Clicked)
                            .Show()
                        End With
                    Case "Street View"
                        ' Unlike the view above, this one takes latitude and longitude as separate
                        ' values plus the outlet id. It also sets the map position from the view
                        ' after showing it.
                        Dim fwSVGoogle As New FrmStreetViewGoogle
                        fwSVGoogle.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0),
                                   BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1), Outlet_Clicked)
                        fwSVGoogle.Width = Me.Width
                        fwSVGoogle.Height = Me.Height

                        fwSVGoogle.Show()

                        Me.DORVANEXMap.Position = New PointLatLng(fwSVGoogle._Latitudes, fwSVGoogle._Longitudes)

                    Case "Delete"
                        Dim msgResult As MsgBoxResult

                        ' DefaultButton2 makes No the default answer, so pressing Enter does not
                        ' delete.
                        msgResult = MsgBox("You want to delete this store? " & Outlet_Clicked, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, " DELETE ")
                        If msgResult = MsgBoxResult.Yes Then
                            ' After deleting the OUTL row, the outlet overlay is cleared and
                            ' rebuilt for the active product. The outlet combo returns to its
                            ' first entry, and the map goes back to Prev_Center.
                            Call BD.QueryDelete("delete from OUTL where OUTL_ID=" & Outlet_Clicked)
                            Utilities.Outlet_Overlay.Clear()
                            Utilities.Load_Dt_OUTL_Markers(Utilities.Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
                            cboOutlets.SelectedIndex = 0
                            DORVANEXMap.Position = Prev_Center
                            DORVANEXMap.Refresh()
                            RibbonControlAdv1.Update()
                            MsgBox("Outlet has been deleted")
                            ' Resetting the action combo means a later outlet click runs Delete
                            ' again only if Delete is chosen again.
                            cboLogoAction.SelectedIndex = 0
                        End If
                End Select
            ElseIf Str(0).ToString.ToUpper = "POLYGON_VERTICE" Or Str(0) = "POLYGON" Then
                currentMarker = item

            ElseIf Str(0).ToString.ToUpper = "TRAFFIC" Then
                ' In sequence mode, each click increments Edit_Flujos_Secuence and writes it,
                ' together with Edit_Territory_ID, to the FLUJOS row whose ID is the tag's number.
                If tsbCrearSequence.Checked Then
                    Edit_Flujos_Secuence += 1

                    Call BD.QueryUpdate("update FLUJOS set TC_TERRITORY=" & Edit_Territory_ID & ", TC_ORDER=" & Edit_Flujos_Secuence & " where ID=" & Outlet_Clicked.ToString)
                    Me.Text = "Create TC Seq:" & Edit_Flujos_Secuence
                    ' From 24 onward, every click shows the message, but the numbering keeps
                    ' increasing and is still written.
                    If Edit_Flujos_Secuence >= 24 Then
                        MsgBox("We reach the Order of 24")

                    End If
                    Me.Refresh()
                Else
                    Dim FRM_EditTraffic As New frmEditTraffic
                    With FRM_EditTraffic
                        .editFlujo(Outlet_Clicked)
                        .Show(Me)
                    End With

                End If
                ' currentTraffic is set after either path, whether sequencing or editing.
                currentTraffic = item
            ElseIf Str(0).ToString.ToUpper = "DEMOGRAPHICS" Then

                Dim FRM_EditDemographic As New FrmEditDemographic
                With FRM_EditDemographic

                    ' For demographic markers, Outlet_Clicked holds the raw second tag field set
                    ' during parsing above.
                    .editDMD(Outlet_Clicked)
                    .Show(Me)
                End With
            ElseIf Str(0).ToString.ToUpper = "TEMP" Then
                ' Temp markers respond only while the action combo reads "KML". The second tag
                ' field is passed to the input box.
                If cboLogoAction.Text = "KML" Then
                    Call DORVANEXInputBox.DORVANEXCollectDataInput1("Marker Data", Str(1).ToString)
                End If


            ElseIf Str(0).ToString.ToUpper = "KML" Then
                If cboLogoAction.Text = "KML" Then
                    ' A KML marker is imported only in Analyzer mode for the one company user
                    ' value checked here.
                    If Utilities._AppID = Utilities.AppID.Analyzer And Utilities.ApplicationEmpresaUser = "DORVANEX" Then
                        ' The new id is the largest OUTL_ID plus 1. NZ turns the empty-table Null
                        ' into 0, so the first id is 1.
                        Dim Outlet_ID As Integer = NZ(BD.QueryView("Select Max(OUTL_ID) From OUTL;").Rows(0).Item(0), 0) + 1

                        ' Replace Into writes the same value to ID and OUTL_ID. The escaped
                        ' tooltip text is stored as both the name and P1_BR_NAME.
                        Dim QueryIns = "Replace Into OUTL (ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM, P1_BR_NAME) " & _
                            " values (" & Outlet_ID & "," & Outlet_ID & ",'" & MySqlHelper.EscapeString(If(item.ToolTipText, "")) & "'," & _
                                        item.Position.Lat & "," & item.Position.Lng & ",'" & MySqlHelper.EscapeString(If(item.ToolTipText, "")) & "');"
                        Call BD.QueryInsert(QueryIns)

                        MsgBox("KML Marker data inserted in OUTL...")
                        cboLogoAction.SelectedIndex = 0

                        ' The icon file is named after the tooltip text. When no such file exists,
                        ' JPCST falls back to "CVS.png" and other models to "WHITE FLAG.png".
                        Dim IconString As String = Logos_Dir & item.ToolTipText & ".png"
                        If Not File.Exists(IconString) Then
                            If Utilities.Model = "JPCST" Then
                                IconString = Logos_Dir & "CVS.png"
                            Else
                                IconString = Logos_Dir & "WHITE FLAG.png"

                            End If
                        End If
                        Dim Type_of_Image = System.Drawing.Image.FromFile(IconString)
                        Dim bmp As Bitmap = TryCast(Type_of_Image, Bitmap)
                        ' The new marker is placed at the form's lat and lng fields, while the
                        ' inserted row uses the clicked marker's own position.
                        Dim marker As New GMapMarkerImage(New PointLatLng(lat, lng), bmp, True)
                        Utilities.Outlet_Overlay.Markers.Add(marker)
                        With Utilities.Outlet_Overlay.Markers(Utilities.Outlet_Overlay.Markers.Count - 1)
                            ' The tag's third field is the marker's index in Outlet_Overlay. For
                            ' example, with 40 markers before the add, the new tag is
                            ' "OUTLET|501|40", which later clicks read into OUTL_POS.
                            .Tag = ("OUTLET|" & Outlet_ID & "|" & (Utilities.Outlet_Overlay.Markers.Count - 1).ToString)
                            .ToolTip = New GMapRoundedToolTip(marker)

                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            .ToolTipText = item.ToolTipText & vbNewLine & Outlet_ID

                            .Size = New Size(20, 20)
                            .IsVisible = True
                        End With

                    End If
                End If


            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            ' Right-clicking an outlet only opens the logo action menu at the pointer. The action
            ' runs on a later left click.
            If Str(0).ToString.ToUpper = "OUTLET" Then
                CMS_LOGO_Action.Show(Cursor.Position)
            ElseIf Str(0).ToString.ToUpper = "DEMOGRAPHICS" Then
                ' In move mode the demographic id is kept as the raw tag text, and the clicked
                ' marker is the one to move.
                If isMoveDemo Then
                    Demographic_ToMove = Str(1).ToString
                    currentDemographic = item

                Else
                    ' Outside move mode, both move targets are cleared.
                    currentDemographic = Nothing
                    Demographic_ToMove = ""
                    If Utilities.ApplicationEmpresaUser = "DORVANEX" Then
                        ' Val turns a non-numeric id into 0. The estimate menu opens only for the
                        ' DORVANEX user.
                        Demographic_ToEstimate = Val(Str(1))
                        Con_Menu_Demographics.Show(Cursor.Position)
                    End If
                End If
            ElseIf Str(0).ToString.ToUpper = "TRAFFIC" Then

                ' With the move box checked, the traffic marker to move is taken from
                ' Traffic_Overlay at OUTL_POS. OUTL_POS comes from the tag's third field, or from
                ' an earlier click when the tag has only two fields.
                If ckbxMoveTraffic.Checked Then
                    isMoveTraff = True
                    Traffic_ToMove = Val(Str(1))
                    currentTraffic = Utilities.Traffic_Overlay.Markers(OUTL_POS)

                Else
                    ' Unchecking the box disarms traffic moving and clears both the id and the
                    ' marker.
                    isMoveTraff = False
                    Traffic_ToMove = ""
                    currentTraffic = Nothing
                End If

            ElseIf Str(0).ToString.ToUpper = "DISTANCE" Then
                ' Distance markers are removed only while distance mode is on. The total is then
                ' recalculated into the status label.
                If isDistcalc Then
                    Utilities.Dist_Overlay.Markers.Remove(item)
                    Call Utilities.Recalc_Dist1(TS_LBL_STATUS, DORVANEXMap)
                    DORVANEXMap.Refresh()
                End If
            ElseIf Str(0).ToString.ToUpper = "POLYGON_VERTICE" Or Str(0) Like "*POLYGON*" Then
                If Utilities.Draw_Poly_Flag Then
                    Utilities.polygons.Markers.Remove(item)
                    Utilities.RegeneratePolygon(DORVANEXMap)
                    currentMarker = Nothing
                End If
            End If



        End If
' Both the GoTo jumps and normal completion arrive here. The early Exit Sub statements skip this
' reset.
Exit_Marker:
        Me.Cursor = Cursors.Default
    End Sub

End Class
