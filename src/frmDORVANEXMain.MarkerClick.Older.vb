Imports System.IO
Imports System.Drawing.Printing
Imports ZALLALIA.MYBCG.NET


Imports System.Drawing.Drawing2D
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.Projections
Imports System.Net.Sockets
Imports ZALLALIA.biz.statsoft.www
Imports ZALLALIA.MyDorvanexV5
Imports ZALLALIA.DORVANEX_EXCEL
Imports System.Drawing.Spline
Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Handles a click on any map marker. The marker's Tag is a "|"-separated string: its first
    ''' field names the kind of marker, its second holds an id, and an optional third holds a
    ''' position. A left click on an outlet runs whichever action is selected in cboLogoAction. Left
    ''' clicks on traffic, demographic, polygon, TEMP or KML markers select, edit or import that
    ''' marker. A right click opens a context menu, arms a move mode, or removes a distance or
    ''' polygon marker.
    ''' </summary>
    Private Sub DORVANEXMap_OnMarkerClick(ByVal item As GMap.NET.WindowsForms.GMapMarker, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.OnMarkerClick
        ' The flag is set before any of the exit checks, so it stays True even when the click is
        ' then ignored (empty tag, logo, move mode or square marker).
        clickOnMarker = True
        Dim xAr() As String
        ' Markers with no Tag, and the logo marker, carry no id and are ignored.
        If item.Tag Is Nothing Or item.Tag = "" Then Exit Sub
        If item.Tag = "BCGMAPLOGO" Then
            Exit Sub
        End If
        ' While isMoveOutl is on, marker clicks are not handled here at all.
        If isMoveOutl = True Then
            Exit Sub
        End If
        ' Example: the tag "OUTLET|125|7" splits into the kind "OUTLET", the id "125" and the
        ' overlay position "7".
        xAr = item.Tag.ToString.Trim.Split("|")
        ' These are substring tests on the upper-cased whole tag, so "POLYGON_VERTICE" also
        ' matches here. Distance and polygon markers leave Outlet_Clicked as it was. Demographic
        ' tags store the id text unchanged. Square markers end the handler.
        If item.Tag.ToString.ToUpper.ToString.Contains("DISTANCE") Or item.Tag.ToString.ToUpper.ToString.Contains("POLYGON") Then
        ElseIf item.Tag.ToString.ToUpper.ToString.Contains("DEMOGRAPHICS") Then
            Outlet_Clicked = xAr(1)
        ElseIf item.Tag.ToString.ToUpper.ToString.Contains("SQUARE") Then
            Exit Sub
        Else
            ' Val returns 0 when the second field isn't numeric. OUTL_POS changes only when a
            ' third field is present; otherwise it keeps the value from an earlier click, which
            ' the right-click traffic branch later reads.
            Outlet_Clicked = Val(xAr(1))
            If xAr.Length > 2 Then OUTL_POS = Val(xAr(2))
        End If
        ' The last line of the handler puts the default cursor back. Any Exit Sub skips that line
        ' unless the branch resets the cursor itself first.
        Me.Cursor = Cursors.WaitCursor
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' For outlet markers, the left-click behaviour is picked by the combo's visible text.
            ' The combo items must match these case labels exactly, including spaces and case.
            If xAr(0).ToString.ToUpper = "OUTLET" Then
                Select Case CType(cboLogoAction, ToolStripComboBox).Text
                    ' "RO Data" picks a detail form by application type, then by Model, then by
                    ' Version1 or version_RO_FORM. Only the planner branch hands over the active
                    ' tactic; the analyzer and survey forms get just the outlet id and the map.
                    Case Is = "RO Data"
                        If _AppID = Utilities.AppID.Planner Then
                            ' HOCST and CLSUPER open nothing; the handler goes on to reset the
                            ' cursor.
                            If Model = "HOCST" Then
                            ElseIf Model = "CLSUPER" Then
                            ElseIf Model = "JPCST" Then
                                ' Each form is stored in the shared frmOpenForm field, so opening
                                ' another form replaces that reference. The tactic is set only
                                ' when an id above 0 is active, and always before iniID.
                                frmOpenForm = New frmRO_JP_Planner
                                If Active_TACTIC_ID > 0 Then
                                    frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                End If
                                frmOpenForm.iniID(Outlet_Clicked)
                                frmOpenForm.Show(Me)
                            ElseIf Model = "LAGAS" Then
                                ' A Version1 of 11 or more picks the newer planner gas form; any
                                ' lower value picks frmGasLat.
                                If Version1 >= 11 Then
                                    frmOpenForm = New frmGasLatNew2planner
                                    If Active_TACTIC_ID > 0 Then
                                        frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                    End If
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                Else
                                    frmOpenForm = New frmGasLat
                                    If Active_TACTIC_ID > 0 Then
                                        frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                    End If
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                End If
                            ElseIf Model = "NAGAS" Then
                                frmOpenForm = New frmOnePAGERNorth
                                If Active_TACTIC_ID > 0 Then
                                    frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                End If
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            End If
                            ' Exit Select leaves the action Select Case, so control goes straight
                            ' to the cursor reset at the end of the handler.
                            Exit Select
                        ElseIf _AppID = Utilities.AppID.Analyzer Then
                            ' For LAGAS, Version1 >= 11 is checked first and wins regardless of
                            ' version_RO_FORM. Otherwise, version_RO_FORM 1 picks one of two
                            ' survey forms based on the market name, 0 picks the two-tab form, and
                            ' any other value the one-page form.
                            If Model = "LAGAS" Then
                                If Version1 >= 11 Then
                                    frmOpenForm = New frmGasLatNew2analyzer
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                ElseIf version_RO_FORM = 1 Then
                                    If Market_Name.ToUpper = "DORTAVEX" Then

                                        frmOpenForm = New frmGASluanda_Survey
                                        frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                        frmOpenForm.Show(Me)
                                    Else
                                        frmOpenForm = New frmLA_GAS_SURVEY
                                        frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                        ' Unlike the sibling branches, this survey form is shown
                                        ' without an owner, so it is not tied to this window.
                                        frmOpenForm.Show()
                                    End If
                                ElseIf version_RO_FORM = 0 Then
                                    frmOpenForm = New frmLAGAS_2Tabs
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                Else
                                    Dim x As New frmOnePAGER
                                    x.iniID(Outlet_Clicked)
                                    x.Show()
                                End If
                            ElseIf Model = "JPCST" Then
                                ' For JPCST in the analyzer: version_RO_FORM 2 opens the
                                ' one-pager, 0 the analyzer form, and anything else the survey
                                ' form.
                                If version_RO_FORM = 2 Then
                                    Dim x As New frmOnePAGER_JP
                                    x.iniID(Outlet_Clicked)
                                    x.Show()
                                ElseIf version_RO_FORM = 0 Then
                                    frmOpenForm = New frmJP_Analyzer
                                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                    frmOpenForm.Show(Me)
                                Else
                                    Dim x As New frmJP_Survey
                                    x.iniID(Outlet_Clicked, DORVANEXMap)
                                    x.Show(Me)
                                End If
                            ElseIf Model = "NAGAS" Then
                                frmOpenForm = New frmOnePAGERNorth
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            End If
                        ElseIf _AppID = Utilities.AppID.Survey Then
                            ' The survey application only reacts for JPCST: version_RO_FORM 1
                            ' opens the one-pager and any other value the survey form.
                            If Model = "JPCST" Then
                                If version_RO_FORM = 1 Then
                                    Dim x As New frmOnePAGER_JP
                                    x.iniID(Outlet_Clicked)
                                    x.Show()

                                Else
                                    Dim x As New frmJP_Survey
                                    x.iniID(Outlet_Clicked, DORVANEXMap)
                                    x.Show()

                                End If
                            End If

                        End If
                    Case Is = "Photo"
                        ' The photos form receives the outlet id and the map control.
                        Dim photosForm As New MyPhotos1
                        photosForm.iniID(Outlet_Clicked, Me.DORVANEXMap)
                        photosForm.Show(Me)
                    Case Is = "QUAD"
                        Dim frm As New frmQuad1
                        ' The outlet's area is looked up in AREAS. The first row's AREA_ID is
                        ' written to the shared AREA_ID field, replacing any earlier value.
                        Dim TB_Area As DataTable = BD.queryDataTable("Select AREA_ID FROM AREAS Where OUTL_ID=" & Outlet_Clicked)
                        If TB_Area.Rows.Count > 0 Then
                            AREA_ID = TB_Area.Rows(0).Item(0)

                            With frm
                                ' Exactly one setter runs. Area and tactic together go first, then
                                ' area alone, then tactic alone. With an AREA_ID of 0 and no
                                ' active tactic, none is called.
                                If AREA_ID > 0 And Active_TACTIC_ID > 0 Then
                                    .IS_THIS_A_AREA_IN_TACTIC(AREA_ID) = Active_TACTIC_ID
                                ElseIf AREA_ID > 0 Then
                                    .is_an_Area = AREA_ID
                                ElseIf Active_TACTIC_ID > 0 Then
                                    .is_a_Tactic = Active_TACTIC_ID
                                End If
                                ' The map is handed over before the outlet, then the form is
                                ' shown.
                                .INI(Me.DORVANEXMap)
                                .INI_OUTL(Outlet_Clicked)
                                .Show()
                            End With
                        Else
                            ' An outlet with no AREAS row gets a message, the cursor is reset, and
                            ' the handler ends.
                            MsgBox("This EDS doesn't have an Area set up.")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If


                    ' "NEW QUAD" uses the same area lookup as "QUAD", but the smart quad form
                    ' takes the area and outlet through Quadini (first argument 1) and then the
                    ' map.
                    Case Is = "NEW QUAD"


                        Dim frm As New Frm_Smart_Quad
                        Dim TB_Area As DataTable = BD.queryDataTable("Select AREA_ID FROM AREAS Where OUTL_ID=" & Outlet_Clicked)
                        If TB_Area.Rows.Count > 0 Then
                            AREA_ID = TB_Area.Rows(0).Item(0)

                            With frm
                                .Quadini(1, AREA_ID, Outlet_Clicked)
                                .iniMap(Me.DORVANEXMap)
                                .Show()
                            End With
                        Else
                            MsgBox("This EDS doesn't have an Area set up.")
                            Exit Sub
                        End If

                    ' "Trade Area" draws the outlet's trade area on Circle_Overlay using one of
                    ' three methods chosen by TA_Source. It can then open a review form and a
                    ' summary form. Any exception inside this block is shown as a message box, and
                    ' the handler continues to the cursor reset.
                    Case Is = "Trade Area"
                        Try
                            Dim TB As DataTable = Nothing
                            ' The radius is kept in miles. A "KM" setting is divided by 1.609344,
                            ' so 10 km becomes about 6.214; any other unit is used unchanged.
                            Dim TA_RADIUS As Double = If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance)
                            Select Case My.Settings.TA_Source
                                ' Source 0 is radial. It reads the outlet's coordinates, taking
                                ' the row from OUTL_TAC when the outlet has a copy in the active
                                ' tactic and from OUTL otherwise; the "not in" filter keeps both
                                ' from appearing.
                                Case Is = 0
                                    TS_LBL_STATUS.Visible = True
                                    TS_LBL_STATUS.Text = "Radial T.A."
                                    Dim SQL As String = "Select laty_num, lonx_num, OUTL_NAME From " &
                                        " ((Select outl_id, laty_num, lonx_num,  p1_br_name,outl_name, type_of_operation, 0 as tac_id" &
                                        " from OUTL" &
                                        " where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & ") " &
                                        " UNION " &
                                        " Select outl_id, laty_num, lonx_num,  p1_br_name,outl_name, type_of_operation, TACTIC_ID " &
                                        " From OUTL_TAC" &
                                        " Where TACTIC_ID = " & Active_TACTIC_ID & " )) As TB1" &
                                        " Where OUTL_ID=" & Outlet_Clicked


                                    ' TB must return a row. Rows(0) on an empty result throws,
                                    ' which the surrounding Catch reports as a message.
                                    TB = BD.QueryView(SQL)

                                    ' The ring's points come from DrawCircleSCB, given the
                                    ' outlet's latitude/longitude and TA_RADIUS in miles.
                                    Dim mycircleovelay = New GMap.NET.WindowsForms.GMapPolygon(DrawCircleSCB(New PointLatLng(TB.Rows(0).Item("laty_num"), TB.Rows(0).Item("lonx_num")), TA_RADIUS), "polygon")
                                    ' The fill's alpha is TA_Transparency when it is positive, and
                                    ' 50 otherwise. For example, a setting of 0 gives alpha 50
                                    ' with the TA_COLOR colour.
                                    mycircleovelay.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency > 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                                    mycircleovelay.Stroke = New Pen(Color.Black, 3)
                                    ' The polygon's tag is "T.A." plus the outlet id, for example
                                    ' "T.A.|125".
                                    mycircleovelay.Tag = "T.A." & "|" & Outlet_Clicked
                                    Circle_Overlay.Polygons.Add(mycircleovelay)

                                ' Source 1 is routing. It takes CR rows leaving the clicked outlet
                                ' whose CONV_RATE is at most TA_RADIUS. With a tactic active, it
                                ' accepts CR rows for tactic 0 or the active tactic, and unions
                                ' destination coordinates from OUTL and OUTL_TAC, ordered by
                                ' CONV_RATE.
                                Case Is = 1
                                    ' Routing TA
                                    TS_LBL_STATUS.Visible = True
                                    TS_LBL_STATUS.Text = "Routing T.A."
                                    If Active_TACTIC_ID > 0 Then
                                        TB = BD.queryDataTable("Select CR.FR_OUTL_ID, CR.TO_OUTL_ID,OUTL_NAME, CR.CONV_RATE, LATY_NUM, LONX_NUM " &
                                                        " from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                        " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " and CR.CONV_RATE <= " & TA_RADIUS & " And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" & Active_TACTIC_ID & ")" &
                                                        " UNION " &
                                                        " Select CR.FR_OUTL_ID, CR.TO_OUTL_ID, OUTL_NAME, CR.CONV_RATE, LATY_NUM, LONX_NUM " &
                                                        " from OUTL_TAC Inner Join CR" &
                                                        " On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID AND OUTL_TAC.TACTIC_ID=CR.TACTIC_ID " &
                                                        " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & TA_RADIUS & " And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ") ORDER BY CONV_RATE")
                                    ElseIf Active_TACTIC_ID = 0 Then
                                        ' Without a tactic, only OUTL destinations are read and CR
                                        ' is not filtered by tactic.
                                        TB = BD.queryDataTable("Select CR.FR_OUTL_ID, CR.TO_OUTL_ID,OUTL_NAME, CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM " &
                                                    " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                    " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & TA_RADIUS & " ORDER BY CONV_RATE")
                                    End If
                                    ' The hull is drawn from TB's LATY_NUM/LONX_NUM rows onto
                                    ' Circle_Overlay with the same "T.A.|id" tag. The routing path
                                    ' passes an empty last argument.
                                    Draw_Center_Polygon_Hull(Me.DORVANEXMap, True, TB, Circle_Overlay, "T.A." & "|" & Outlet_Clicked, "")
                                ' Source 2 is a defined area. It keeps CR destinations whose
                                ' point(LATY_NUM, LONX_NUM) lies inside the AREAS.BOUNDS polygon
                                ' stored for this outlet. Tactic copies come from OUTL_TAC, and
                                ' their OUTL originals are excluded.
                                Case Is = 2
                                    ' Defined TA from Area Table
                                    TS_LBL_STATUS.Visible = True
                                    TS_LBL_STATUS.Text = "Defined T.A."
                                    TB = BD.queryDataTable("Select  OUTL_ID ,OUTL_NAME,  OUTL.LATY_NUM, OUTL.LONX_NUM" &
                                                        " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                        " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Outlet_Clicked & "), point( OUTL.LATY_NUM," &
                     " OUTL.LONX_NUM)) " &
                                                        " And CR.FR_OUTL_ID=" & Outlet_Clicked & "     And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ")" &
                                                        " And outl_id Not In (Select outl_id FROM OUTL_TAC WHERE TACTIC_ID=" & Active_TACTIC_ID & ")" &
                                                        " UNION " &
                                                        " Select  OUTL_ID ," &
                                                            " OUTL_NAME, LATY_NUM, LONX_NUM" &
                                                        " from OUTL_TAC Inner Join CR" &
                                                            " On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID And OUTL_TAC.TACTIC_ID= " & Active_TACTIC_ID &
                                                        " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Outlet_Clicked & "), point( LATY_NUM, LONX_NUM))" &
                                                        "  And CR.FR_OUTL_ID=" & Outlet_Clicked & "     And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ")" &
                                                        " ORDER BY LATY_NUM,LONX_NUM")
                                    ' When no destination falls inside the area, including when
                                    ' the outlet has no AREAS row, the code falls back to the
                                    ' routing query and the status label switches to "Routing
                                    ' T.A.".
                                    If (TB.Rows.Count = 0) Then
                                        ' Switch to Routing
                                        TS_LBL_STATUS.Visible = True
                                        TS_LBL_STATUS.Text = "Routing T.A."
                                        If Active_TACTIC_ID > 0 Then
                                            TB = BD.queryDataTable("Select CR.FR_OUTL_ID, CR.TO_OUTL_ID, OUTL_NAME, CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM " &
                                                                " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                                " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & TA_RADIUS & " And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ") order by CONV_RATE;")
                                        ElseIf Active_TACTIC_ID = 0 Then
                                            TB = BD.queryDataTable("Select CR.FR_OUTL_ID, CR.TO_OUTL_ID,OUTL_NAME, CR.CONV_RATE, OUTL.LATY_NUM, OUTL.LONX_NUM " &
                                                        " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                        " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & TA_RADIUS & "  order by CONV_RATE")

                                        End If
                                    Else
                                    End If
                                    ' Unlike the routing path, the defined path passes the outlet
                                    ' id as the last argument.
                                    Draw_Center_Polygon_Hull(Me.DORVANEXMap, True, TB, Circle_Overlay, "T.A." & "|" & Outlet_Clicked, Outlet_Clicked)
                            End Select
                            ' The review form opens only in the planner application, and only when
                            ' the TA_REVIEW_RPT setting is on.
                            If My.Settings.TA_REVIEW_RPT And _AppID = Utilities.AppID.Planner Then
                                Dim frm As New FRM_Trade_AREA_VV
                                frm.IniID(Outlet_Clicked)
                                frm.Show()
                            End If
                            If My.Settings.TA_SUMMARY_RPT Then
                                ' Column labels come from the column named by Language. When that
                                ' column is empty for a row, the english column is used. Only rows
                                ' with TA_AVAILABLE=1 are read, sorted by TA_SORT_ORDER.
                                Dim TBF As DataTable = BD.QueryView("Select NameID, If(" & Language & " = '',english," & Language & ") from OUTL_LABEL where TA_AVAILABLE=1 order by TA_SORT_ORDER")
                                Dim Q As String = ""
                                ' Builds the select list. For example, the rows (SALES_AMT,
                                ' "Sales") and (VOL, "Volume") give "SALES_AMT as 'Sales',VOL as
                                ' 'Volume'", with a comma before every item except the first.
                                For i = 0 To TBF.Rows.Count - 1
                                    If i = 0 Then
                                        Q &= "" & TBF.Rows(i).Item(0) & " as '" & TBF.Rows(i).Item(1) & "'"
                                    Else
                                        Q &= "," & TBF.Rows(i).Item(0) & " as '" & TBF.Rows(i).Item(1) & "'"
                                    End If
                                Next
                                ' With no available fields, the summary can't be built, so the
                                ' handler ends here.
                                If Q.Length = 0 Then
                                    MsgBox("T.A. summary doesn't have any fields selected.")
                                    Exit Sub
                                End If
                                Dim Q1 As String = ""
                                Dim TB_SUM As DataTable = Nothing
                                ' For source 2, TB still holds the area's destination list at this
                                ' point, so the clicked outlet's own coordinates are read again as
                                ' the centre.
                                If My.Settings.TA_Source = 2 Then
                                    Dim TB_C As DataTable = BD.queryDataTable("Select laty_num, lonx_num, OUTL_NAME From " &
                                        " ((Select outl_id, laty_num, lonx_num, outl_name from OUTL" &
                                        " where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & ") " &
                                        " UNION " &
                                        " Select outl_id, laty_num, lonx_num, outl_name From OUTL_TAC" &
                                        " Where TACTIC_ID = " & Active_TACTIC_ID & " )) As TB1" &
                                        " Where OUTL_ID=" & Outlet_Clicked)
                                    ' TB is replaced only when the centre query returns a row.
                                    ' Otherwise the distances below are measured from TB's first
                                    ' row as it stands.
                                    If TB_C.Rows.Count > 0 Then TB = TB_C
                                    ' The summary takes every OUTL row inside the outlet's area
                                    ' bounds, plus its GetDistance from the centre as Dist.
                                    Q1 = "Select 1 As Row, " & Q & ", GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  As Dist " &
                                        " from OUTL" &
                                    " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Outlet_Clicked & ")," &
                                    " point( OUTL.LATY_NUM, " &
                                    "OUTL.LONX_NUM)) "

                                    TB_SUM = BD.queryDataTable(Q1)

                                    ' An empty area result falls back to a radial search within
                                    ' the configured radius. VVSR_TAC is left-joined for the
                                    ' active product and tactic 0, and rows are ordered by
                                    ' distance.
                                    If TB_SUM.Rows.Count = 0 Then
                                        Q1 = "Select 1 as Row, " & Q & ", GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & "," &
                                            " OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                            " As Dist " &
                                            " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                            " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=0) " &
                                            " where(GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance) & ") " &
                                            " Order by GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"
                                        TB_SUM = BD.queryDataTable(Q1)
                                    End If
                                ElseIf My.Settings.TA_Source = 1 Then
                                    If Active_TACTIC_ID > 0 Then
                                        TB_SUM = BD.queryDataTable("Select 1 as Row, " & Q & ", CR.CONV_RATE from OUTL" &
                                                            " Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                        " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " and CR.CONV_RATE <= " & TA_RADIUS & " And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" & Active_TACTIC_ID & ")" &
                                                        " UNION " &
                                                        " Select  1 as Row, " & Q.Replace("OUTL.", "OUTL_TAC.") & ", CR.CONV_RATE " &
                                                        " from OUTL_TAC Inner Join CR" &
                                                        " On OUTL_TAC.OUTL_ID=CR.TO_OUTL_ID AND OUTL_TAC.TACTIC_ID=CR.TACTIC_ID " &
                                                        " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & TA_RADIUS & " And (CR.TACTIC_ID=0 Or CR.TACTIC_ID=" & Active_TACTIC_ID & ") ORDER BY CONV_RATE")

                                    ElseIf Active_TACTIC_ID = 0 Then
                                        TB_SUM = BD.queryDataTable("Select 1 as Row, " & Q & ", CR.CONV_RATE " &
                                                " from OUTL Inner Join CR On OUTL.OUTL_ID=CR.TO_OUTL_ID " &
                                                " Where CR.FR_OUTL_ID=" & Outlet_Clicked & " And CR.CONV_RATE <= " & TA_RADIUS & " ORDER BY CONV_RATE")

                                    End If

                                Else

                                    ' Source 0 measures distances from TB's first row, which the
                                    ' radial drawing query filled with the outlet's coordinates.
                                    ' With a tactic active, it unions OUTL with OUTL_TAC aliased
                                    ' as OUTL, so the select list's prefixes work in both halves,
                                    ' and sorts by DIST.
                                    If Active_TACTIC_ID > 0 Then

                                        Q1 = "Select 1 as Row, " & Q & ", GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                            " As Dist " &
                                            " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                            " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & ") " &
                                            " where(GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance) & ") " &
                                            "UNION " &
                                            "Select 1 as Row, " & Q & ", GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & "," &
                                            " OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                            " As Dist " &
                                            " FROM OUTL_TAC AS OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                            " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & ") " &
                                            " where(GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance) & ") " &
                                            " Order by DIST"
                                    Else

                                        ' Without a tactic, only OUTL is searched. VVSR_TAC is
                                        ' joined for Active_TACTIC_ID, which is 0 in this branch.
                                        Q1 = "Select 1 as Row, " & Q & ", GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                            " As Dist " &
                                            " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                            " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & ") " &
                                            " where(GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance) & ") " &
                                            " Order by GetDistance(" & TB.Rows(0).Item("laty_num") & ", " & TB.Rows(0).Item("lonx_num") & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"
                                    End If
                                    TB_SUM = BD.queryDataTable(Q1)
                                End If
                                ' A failure while opening the summary form is caught and shown
                                ' here, separately from the outer Try.
                                Try
                                    Dim frm As New frm_TRADE_AREA_Summary
                                    ' The summary caption is the id and the name from TB's first
                                    ' row, for example "125 | Main St Store"; TB_SUM fills the
                                    ' grid.
                                    frm.ini_(Outlet_Clicked, Outlet_Clicked & " | " & TB.Rows(0).Item("OUTL_NAME"), TB_SUM)
                                    frm.Show(Me)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    Case Is = "Outlet Review"
                        Try
                            ' LAGAS and NAGAS open OUTLET_REVIEW and every other model opens
                            ' Outlet_ViewerCST. Both receive the selected id before iniID.
                            If Model = "LAGAS" Or Model = "NAGAS" Then
                                Dim frm As New OUTLET_REVIEW
                                With frm
                                    .setselectedEDS_ID(Outlet_Clicked)
                                    .iniID(Outlet_Clicked, DORVANEXMap)
                                    .Show()
                                End With
                            Else
                                Dim frm As New Outlet_ViewerCST
                                frm.setselectedEDS_ID(Outlet_Clicked)
                                frm.iniID(Outlet_Clicked, DORVANEXMap)
                                frm.Show()
                            End If

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    Case Is = "Vol Chart"
                        ' The volume chart is handled by Graph_Tooltip, given the outlet id and
                        ' the map.
                        Graph_Tooltip(Outlet_Clicked, Me.DORVANEXMap)

                    ' "T.A. Demog." draws demand-area polygons from D joined with D_POLYGONS onto
                    ' the polygons overlay. Each polygon is shaded by its MED_HH_INC_AMT band.
                    Case Is = "T.A. Demog."
                        Dim TB_TA As DataTable = BD.queryDataTable("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked)
                        ' Without coordinates for the outlet there is no centre for the search, so
                        ' the handler ends here.
                        If (TB_TA.Rows.Count = 0) Then
                            MsgBox("No coordinates found for this Outlet")
                            Exit Sub

                        End If
                        Dim TA_RADIUS As Double = If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance)
                        Dim TADEMO_TB As DataTable = Nothing

                        Select Case My.Settings.TA_Source
                            ' Sources 0 and 1 both use the radial filter here. A demand area is
                            ' kept when GetDistance from the outlet to its D point is within
                            ' TA_RADIUS miles.
                            Case Is = 0, Is = 1
                                TADEMO_TB = BD.queryDataTable("Select *  From D" &
                                                           " Inner Join D_POLYGONS  On D.DMD_ID=D_POLYGONS.DMD_ID " &
                                                           " Where GETDistance( " & TB_TA.Rows(0).Item(0) & ", " & TB_TA.Rows(0).Item(1) & ", " & " D.LATY_NUM, D.LONX_NUM)<=" & TA_RADIUS)
                            ' Source 2 keeps demand points inside the outlet's AREAS.BOUNDS
                            ' polygon. If none are found, it falls back to the radial filter and
                            ' the status label changes to "Radial".
                            Case Is = 2
                                TS_LBL_STATUS.Visible = True
                                TS_LBL_STATUS.Text = "Defined T.A."
                                TADEMO_TB = BD.queryDataTable("Select *  From D" &
                                                           "  Inner Join D_POLYGONS  On D.DMD_ID=D_POLYGONS.DMD_ID" &
                                                           " Where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Outlet_Clicked & "), point( D.LATY_NUM, D.LONX_NUM))")
                                If TADEMO_TB.Rows.Count = 0 Then
                                    TS_LBL_STATUS.Visible = True
                                    TS_LBL_STATUS.Text = "Radial"
                                    Dim Qsr As String = "Select *  From D" &
                                                                    " Inner Join D_POLYGONS  On D.DMD_ID=D_POLYGONS.DMD_ID " &
                                                                    " Where GETDistance( " & TB_TA.Rows(0).Item(0) & ", " & TB_TA.Rows(0).Item(1) & ", " & " D.LATY_NUM, D.LONX_NUM)<=" & TA_RADIUS
                                    TADEMO_TB = BD.queryDataTable(Qsr)
                                Else
                                End If
                        End Select
                        ' TADEMO_TB stays Nothing when TA_Source is outside 0 to 2, because no
                        ' case assigns it.
                        If (TADEMO_TB Is Nothing) Then
                            MsgBox("uhm!, No demand areas found..." & vbCrLf & " Or maybe Trade Area has Not been defined yet..")
                            Me.Cursor = Cursors.Default
                            Exit Sub


                        End If
                        If (TADEMO_TB.Rows.Count = 0) Then
                            MsgBox("uhm!, No demand areas found..." & vbCrLf & " Or maybe Trade Area has Not been defined yet..")
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If

                        Dim Driveby As String = ""
                        Dim Mark_Color As Color

                        ' Each demand row becomes one hatched, clickable polygon.
                        For i = 0 To TADEMO_TB.Rows.Count - 1
                            ' Cases are tested in order, and the first match wins: below 3 is gray
                            ' "Bajo Ext.", below 6 blue "Bajo", below 9 yellow "Medio", up to 11
                            ' orange "Medio Alto", and above 11 red "Alto". For example, 7 gives
                            ' yellow, 11 gives orange and 11.5 gives red. Both variables are
                            ' declared outside the loop, so a row matching no case keeps the
                            ' previous row's values.
                            Select Case TADEMO_TB.Rows(i).Item("MED_HH_INC_AMT")
                                Case Is < 3
                                    Driveby = "Bajo Ext."
                                    Mark_Color = Color.Gray
                                Case Is < 6
                                    Driveby = "Bajo"
                                    Mark_Color = Color.Blue
                                Case Is < 9
                                    Mark_Color = Color.Yellow
                                    Driveby = "Medio"
                                Case Is <= 11
                                    Mark_Color = Color.Orange
                                    Driveby = "Medio Alto"
                                Case Is > 11
                                    Mark_Color = Color.Red
                                    Driveby = "Alto"
                            End Select
                            ' A 30 percent hatch of black over the band colour.
                            Dim HB As New HatchBrush(HatchStyle.Percent30, Color.Black, Mark_Color)
                            Dim cCollectionPoints As New List(Of PointLatLng)
                            ' COORDS holds the vertices as text; each entry is a latitude and a
                            ' longitude separated by a space.
                            Dim Demarcaciones() As Object = TADEMO_TB.Rows(i).Item("COORDS").Trim.split(", ")
                            ' A vertex that fails to parse stops the loop quietly. The points read
                            ' before it still form the polygon.
                            Try
                                For f = 0 To Demarcaciones.Length - 1
                                    Dim Demarcaciones1() As String = Demarcaciones(f).trim.split(" ")
                                    ' Parsing uses the invariant culture, so "19.43 -99.13" reads
                                    ' with a "." decimal point whatever the machine's locale.
                                    cCollectionPoints.Add(New PointLatLng(Double.Parse(Demarcaciones1(0), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(Demarcaciones1(1), System.Globalization.CultureInfo.InvariantCulture)))
                                Next
                            Catch ex As Exception

                            End Try
                            Dim myoverlay As New GMapPolygon(cCollectionPoints, "polygon")
                            ' Name holds DMD_ID. Tag holds the display text: the band, the
                            ' household count and the population, each on its own line.
                            myoverlay.Name = TADEMO_TB.Rows(i).Item("DMD_ID")
                            myoverlay.Stroke = New Pen(Color.Black, 5)
                            myoverlay.Fill = HB
                            myoverlay.Tag = Driveby & vbCrLf & " HHLDs: " & TADEMO_TB.Rows(i).Item("HSEHLD_CNT") & vbCrLf & " / Pop:" & TADEMO_TB.Rows(i).Item("POPULATION_CNT")
                            ' Polygons must be hit-test visible to receive mouse events on the
                            ' map.
                            myoverlay.IsHitTestVisible = True
                            polygons.Polygons.Add(myoverlay)


                        Next


                        ' Refresh shows the newly added polygons immediately.
                        Me.DORVANEXMap.Refresh()
                    Case Is = "Radar"
                        Dim frm As New Frm_RADAR_Chart
                        With frm
                            ' The radar chart form takes only the outlet id.
                            .Ini(Outlet_Clicked)
                            .Show()
                        End With
                    Case Is = "Panorama View"
                        Dim frm As New frmStreetView
                        With frm
                            ' The same OUTL query runs twice to get latitude and longitude, which
                            ' are passed as a single "lat, lon" string.
                            .INI(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0) & ", " & BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1))

                            .Show()
                        End With

                    Case Is = "DORVANEX STREETVIEW"
                        ' This street view opens only for the one ApplicationEmpresaUser value
                        ' tested here. The form takes this window's size, and after it is shown
                        ' the map recentres on the form's _Latitudes/_Longitudes.
                        If ApplicationEmpresaUser = "DORVANEX" Then
                            Dim frm As New frmStreetViewDORVANEX
                            frm.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0), BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1), Outlet_Clicked)
                            frm.Width = Width
                            frm.Height = Height
                            frm.Show()
                            DORVANEXMap.Position = New PointLatLng(frm._Latitudes, frm._Longitudes)
                        End If
                    Case Is = "Photo Layout"
                        Dim frm As New frmPhotoLayoutShow
                        With frm
                            ' The photo layout form takes only the outlet id.
                            .iniID(Outlet_Clicked)
                            .Show()
                        End With
                    Case Is = "Street View"
                        Dim frm As New frmStreetViewGoogle
                        ' Latitude and longitude are passed as separate values plus the outlet id.
                        ' After Show, the map is recentred on the coordinates the form exposes.
                        frm.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0), BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1), Outlet_Clicked)
                        frm.Width = Width
                        frm.Height = Height
                        frm.Show()
                        DORVANEXMap.Position = New PointLatLng(frm._Latitudes, frm._Longitudes)
                    Case Is = "Delete"
                        Dim OP As MsgBoxResult
                        ' The confirmation defaults to No, so pressing Enter does not delete.
                        OP = MsgBox("You want to delete this store? " & Outlet_Clicked, vbDefaultButton2 + vbYesNo, " DELETE ")
                        If OP = vbYes Then
                            ' After the OUTL row is deleted, every outlet marker is cleared and
                            ' rebuilt, so the positions stored in marker tags match the new marker
                            ' list.
                            BD.QueryDelete("delete from OUTL where OUTL_ID=" & Outlet_Clicked)
                            Outlet_Overlay.Clear()
                            Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
                            ' The outlet combo and the map centre go back to their defaults.
                            cboOutlets.SelectedIndex = 0
                            Me.DORVANEXMap.Position = Prev_Center
                            Me.DORVANEXMap.Refresh()
                            RibbonControlAdv1.Update()
                            MsgBox("Outlet has been deleted")
                            ' Resetting the action combo stops the Delete action from staying
                            ' selected for the next outlet click.
                            cboLogoAction.SelectedIndex = 0
                        End If
                End Select
            Else
                ' Left clicks on polygon markers only make that marker current. Note that the
                ' second test is an exact, case-sensitive match on "POLYGON".
                If xAr(0).ToString.ToUpper = "POLYGON_VERTICE" Or xAr(0) = "POLYGON" Then
                    currentMarker = item
                ElseIf xAr(0).ToString.ToUpper = "TRAFFIC" Then
                    ' While sequence creation is on, each traffic click gives the FLUJOS row the
                    ' current territory and the next TC_ORDER, so clicks define the order: 1, 2, 3
                    ' and so on. The title shows the count. At 24 a message appears, but counting
                    ' is not stopped.
                    If tsbCrearSequence.Checked Then
                        Edit_Flujos_Secuence += 1
                        BD.QueryUpdate("update FLUJOS set TC_TERRITORY=" & Edit_Territory_ID & ", TC_ORDER=" & Edit_Flujos_Secuence & " where ID=" & Outlet_Clicked.ToString)
                        Me.Text = "Create TC Seq:" & Edit_Flujos_Secuence
                        If Edit_Flujos_Secuence >= 24 Then MsgBox("We reach the Order of 24")
                        Me.Refresh()
                    Else
                        ' Without sequence mode, the traffic record opens for editing.
                        Dim frm As New frmEditTraffic
                        With frm
                            .editFlujo(Outlet_Clicked)
                            .Show(Me)
                        End With
                    End If
                    ' The clicked traffic marker becomes current in both modes.
                    currentTraffic = item
                ElseIf xAr(0).ToString.ToUpper = "DEMOGRAPHICS" Then
                    Dim frm As New frmEditDemographic
                    With frm
                        ' The demographic editor is opened through editFlujo with the id text from
                        ' the tag.
                        .editFlujo(Outlet_Clicked)
                        .Show(Me)
                    End With
                ElseIf xAr(0).ToString.ToUpper = "TEMP" Then
                    ' TEMP markers react only while the action combo shows "KML", opening an input
                    ' box seeded with the tag's second field.
                    If CType(cboLogoAction, ToolStripComboBox).Text = "KML" Then


                        DORVANEXInputBox.DORVANEXCollectDataInput1("Marker Data", xAr(1).ToString)


                    End If
                ElseIf xAr(0).ToString.ToUpper = "KML" Then
                    If CType(cboLogoAction, ToolStripComboBox).Text = "KML" Then
                        ' KML markers are imported as outlets only in the analyzer application,
                        ' and only for the ApplicationEmpresaUser value tested here.
                        If _AppID = Utilities.AppID.Analyzer And ApplicationEmpresaUser = "DORVANEX" Then


                            If Market_Name = "" Then
                            End If

                            ' The new id is the largest OUTL_ID plus one. NZ turns a null maximum,
                            ' as from an empty table, into 0, so the first id is 1. The same value
                            ' fills both ID and OUTL_ID.
                            Dim ID As Integer = Class1.NZ(BD.QueryView("Select Max(OUTL_ID) From OUTL;").Rows(0).Item(0), 0) + 1
                            ' The tooltip becomes the name. Null becomes "", and backslashes and
                            ' single quotes are doubled so they stay inside the SQL string
                            ' literal.
                            Dim KmlName As String = If(item.ToolTipText, "").Replace("\", "\\").Replace("'", "''")
                            ' "Replace Into" overwrites any existing row with the same key instead
                            ' of failing.
                            Dim SQL As String = "Replace Into OUTL (ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM, P1_BR_NAME) " & _
                        " values (" & ID & "," & ID & ",'" & KmlName & "'," & item.Position.Lat & "," & item.Position.Lng & ",'" & KmlName & "');"
                            BD.QueryInsert(SQL)
                            MsgBox("KML Marker data inserted in OUTL...")
                            cboLogoAction.SelectedIndex = 0
                            ' The logo is a PNG named after the tooltip text. If that file is
                            ' missing, JPCST falls back to CVS.png and every other model to WHITE
                            ' FLAG.png.
                            Dim Imagen As String = Logos_Dir & item.ToolTipText & ".png"
                            Dim Img As Bitmap
                            If File.Exists(Imagen) = False Then
                                If Model = "JPCST" Then
                                    Imagen = Logos_Dir & "CVS.png"
                                Else
                                    Imagen = Logos_Dir & "WHITE FLAG.png"
                                End If

                            End If

                            Img = TryCast(Image.FromFile(Imagen), Bitmap)
                            ' The new image marker is placed at the lat and lng fields, not at the
                            ' clicked marker's Position.
                            Dim m = New GMapMarkerImage(New GMap.NET.PointLatLng(lat, lng), Img, True)

                            Outlet_Overlay.Markers.Add(m)
                            With Outlet_Overlay.Markers(Outlet_Overlay.Markers.Count - 1)
                                ' The tag follows the "OUTLET|id|index" layout parsed at the top,
                                ' with the index being the marker's place in Outlet_Overlay. Later
                                ' clicks on it therefore take the outlet path and set OUTL_POS.
                                .Tag = "OUTLET|" & ID & "|" & (Outlet_Overlay.Markers.Count - 1).ToString
                                .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(m)
                                .ToolTipMode = MarkerTooltipMode.OnMouseOver
                                .ToolTipText = item.ToolTipText & vbCrLf & ID
                                ' Markers are drawn at 20 by 20 pixels and shown with a rounded
                                ' tooltip on mouse-over.
                                .Size = New Size(20, 20)
                                .IsVisible = True
                            End With
                        End If

                    End If
                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            If xAr(0).ToString.ToUpper = "OUTLET" Then
                ' Right-clicking an outlet opens the logo action menu at the mouse position.
                CMS_LOGO_Action.Show(Cursor.Position)
            ElseIf xAr(0).ToString.ToUpper = "DEMOGRAPHICS" Then
                ' In demographic move mode, the id text and the marker are remembered. Otherwise
                ' both are cleared, and for the tested user the numeric id is stored before the
                ' demographics menu opens.
                If isMoveDemo Then
                    Demographic_ToMove = xAr(1).ToString
                    currentDemographic = item
                Else
                    currentDemographic = Nothing
                    Demographic_ToMove = ""
                    If ApplicationEmpresaUser = "DORVANEX" Then
                        Demographic_ToEstimate = Val(xAr(1))
                        Con_Menu_Demographics.Show(Cursor.Position)
                    End If
                End If
            ElseIf xAr(0).ToString.ToUpper = "TRAFFIC" Then
                ' Traffic move mode fetches the marker from Traffic_Overlay using OUTL_POS. This
                ' relies on the tag's third field matching the marker's index in that overlay;
                ' without a third field, OUTL_POS keeps the value from an earlier click.
                If ckbxMoveTraffic.Checked Then
                    isMoveTraff = True
                    Traffic_ToMove = Val(xAr(1))
                    currentTraffic = Traffic_Overlay.Markers(OUTL_POS)
                Else
                    ' Leaving move mode clears both the id and the current marker.
                    isMoveTraff = False
                    Traffic_ToMove = ""
                    currentTraffic = Nothing
                End If
            ElseIf xAr(0).ToString.ToUpper = "DISTANCE" Then
                ' Distance markers are removed only while distance calculation is active.
                ' Recalc_Dist1 then recomputes the remaining path and updates the status label.
                If isDistcalc Then
                    Dist_Overlay.Markers.Remove(item)
                    Recalc_Dist1(TS_LBL_STATUS, Me.DORVANEXMap)
                    Me.DORVANEXMap.Refresh()
                End If

            ElseIf xAr(0).ToString.ToUpper = "POLYGON_VERTICE" Or xAr(0) Like "*POLYGON*" Then
                ' Vertex removal works only in polygon-drawing mode. The polygon is rebuilt from
                ' the remaining markers, and the current selection is dropped.
                If Draw_Poly_Flag = True Then
                    polygons.Markers.Remove(item)
                    RegeneratePolygon(Me.DORVANEXMap)
                    currentMarker = Nothing
                End If
            End If
        End If
        ' Every path that reaches End Sub returns the cursor to the default here.
        Me.Cursor = Cursors.Default
    End Sub
End Class
