Imports Syncfusion.Windows.Forms.Tools
Imports System.IO
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports ZALLALIA.MYBCG.NET

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm


    ''' <summary>
    ''' Handles clicks on the map. A left click feeds whichever create or draw mode is active. A
    ''' right click creates an outlet, looks up place info, loads POIs, or finishes moving an
    ''' outlet, traffic point or demographic. Each If/ElseIf chain tests its flags in order, so only
    ''' the first flag that is set acts on a given click.
    ''' </summary>
    Private Sub DORVANEXMap_MouseClick(sender As Object, e As MouseEventArgs) Handles DORVANEXMap.MouseClick

        ' A set clickOnMarker flag uses up this click. It is reset and the handler returns at
        ' once, so no mode runs and the final map refresh is skipped.
        If clickOnMarker = True Then
            clickOnMarker = False
            Exit Sub
        End If

        If e.Button() = MouseButtons.Left Then

            ' The screen point is converted to map coordinates and kept in the shared lat and lng
            ' fields, which every branch below reads.
            lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
            lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng

            ' New-demographic mode lasts for one click. Whatever the dialog returns, the flag and
            ' its toggle are cleared below, so the next click is an ordinary one.
            If isCreateNewDemographic Then
                'Create New Demographic
                Dim A As FrmEditDemographic = New FrmEditDemographic
                A.setLatLon(lat, lng)
                A.ShowDialog()
                ' A marker is added only when the edit form returns OK; any other result leaves
                ' the overlay unchanged.
                If A.DialogResult = DialogResult.OK Then

                    Dim image As String = Logos_Dir & "pop.png"
                    Dim bmpSrc As Bitmap = TryCast(System.Drawing.Image.FromFile(image), Bitmap)

                    Dim marker As New GMapMarkerImage(New PointLatLng(lat, lng), bmpSrc, False)
                    Demographics_Overlay.Markers.Add(marker)

                    ' The marker just added is the last in the overlay, so it is fetched at Count
                    ' - 1 to set its properties.
                    Dim m = Demographics_Overlay.Markers(Demographics_Overlay.Markers.Count - 1)
                    ' The tag has three parts joined by "|": a type word, the ID read from the
                    ' form, and the marker's index in the overlay. For example, the eighth marker
                    ' for ID 42 gets "Demographics|42|7".
                    m.Tag = "Demographics" & "|" & A.getDMD_ID & "|" & (Demographics_Overlay.Markers.Count - 1).ToString
                    m.ToolTip = New GMapRoundedToolTip(marker)
                    m.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    m.ToolTipText = "Dmd ID: " & A.getDMD_ID

                    m.Size = New Size(18, 18)
                    m.IsVisible = True
                    m = Nothing
                End If
                isCreateNewDemographic = False
                tchNewDemographics.Checked = False

            ElseIf isCreateNewTraffic Then
                'Create New Traffic
                Dim A As frmEditTraffic = New frmEditTraffic
                A.setLatLon(lat, lng)
                A.ShowDialog()
                If A.DialogResult = DialogResult.OK Then
                    Dim image As String = Logos_Dir & "TrafficSmall.png"
                    Dim bmpSrc As Bitmap = TryCast(System.Drawing.Image.FromFile(image), Bitmap)

                    Dim marker As New GMapMarkerImage(New PointLatLng(Double.Parse(lat), Double.Parse(lng)), bmpSrc, False)
                    Traffic_Overlay.Markers.Add(marker)
                    Dim m = Traffic_Overlay.Markers(Traffic_Overlay.Markers.Count - 1)
                    ' The layout matches the demographic tag, with "TRAFFIC" as the type word and
                    ' the form's _ID as the ID.
                    m.Tag = "TRAFFIC" & "|" & A._ID & "|" & (Traffic_Overlay.Markers.Count - 1).ToString
                    m.ToolTip = New GMapRoundedToolTip(marker)
                    m.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    m.ToolTipText = "ID: " & A._ID & "-"
                    m.Size = New Size(18, 18)
                    m.IsVisible = True
                    m = Nothing
                End If
                ' Like demographic creation, traffic creation ends after one click whether or not
                ' anything was saved.
                isCreateNewTraffic = False
                CkBxNewTraffic.Checked = False

            ElseIf isDistcalc = True Then

                ' Distance mode adds a point on every left click; nothing in this handler switches
                ' it off.
                AddPoint_for_Distance(New PointLatLng(lat, lng))

            ElseIf Draw_Poly_Flag = True And Edit_Polygon = False Then


                ' Each click adds a vertex and the polygon is rebuilt from all vertices so far.
                ' This runs only while Edit_Polygon is False.
                AddPoint_for_Polygon(New PointLatLng(lat, lng))
                RegeneratePolygon(DORVANEXMap)


                ' Marker_Pos goes up by one for each vertex placed while drawing.
                Marker_Pos += 1

            ElseIf Draw_Circle_Flag = True Then
                Dim point = New PointLatLng(lat, lng)

                ' DrawCircleSCB builds the outline points around the clicked point; the radius
                ' here is fixed at 2.
                Dim circle = New GMapPolygon(DrawCircleSCB(point, 2), "Circle")

                Circle_Overlay.Polygons.Add(circle)
                ' The overlay is attached to the map only if it is not already there, so repeated
                ' circles never add it twice.
                If Not DORVANEXMap.Overlays.Contains(Circle_Overlay) Then DORVANEXMap.Overlays.Add(Circle_Overlay)
                ' Circle mode lasts for one click: the flag is cleared after a single circle is
                ' drawn.
                Draw_Circle_Flag = False
            End If


            lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
            lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng
        ElseIf e.Button() = MouseButtons.Right Then

            lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
            lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng

            ' Outlet creation is checked first, so it wins over location info, POI search and the
            ' move modes on a right click.
            If isCreateNewOutlet = True Then

                ' A point rejected by IS_NB_With_in_Bounds ends the handler at once. Create mode
                ' stays on, so the user can click again, and the final refresh is skipped.
                If IS_NB_With_in_Bounds(lat, lng) = False Then
                    Exit Sub
                End If
                If _AppID = Utilities.AppID.Planner Then
                    '//Planner

                    Outlet_Clicked = 0
                    ' NB_Cancel_Early is reset before the tactic dialog opens. If it is True once
                    ' the dialog closes, the handler stops with create mode still on.
                    NB_Cancel_Early = False
                    New_EDS = True
                    Dim A As Save_Tac_Frm = New Save_Tac_Frm

                    A.setLatLon(lat, lng)
                    A.ShowDialog()
                    If NB_Cancel_Early = True Then
                        Exit Sub
                    End If

                    ' The clicked point is stored in the shared fY_coord and fX_coord, latitude as
                    ' Y and longitude as X.
                    fY_coord = lat 'defined as public variable
                    fX_coord = lng 'defined as public variable

                    ' When the dialog produced a tactic ID above zero, any CR rows already stored
                    ' under that tactic are deleted before the planner form opens.
                    If New_Tactic_id > 0 Then
                        BD.QueryDelete("delete from CR where tactic_id=" & New_Tactic_id)
                    End If


                    If (Model = "LAGAS" Or Model = "NAGAS") Then

                        ' An open instance of the form is closed first. A fresh instance is then
                        ' opened with outlet ID 0 and the new tactic ID.
                        If IsLoaded(frmGasLat) = True Then
                            frmGasLat.Close()
                        End If

                        ' As in the RO Data action, a Version1 of 11 or more selects the newer
                        ' planner form.
                        If Version1 >= 11 Then

                            Dim plannerForm As frmGasLatNew2planner = New frmGasLatNew2planner
                            plannerForm.set_is_a_Tactic(New_Tactic_id)
                            plannerForm.iniID(0, DORVANEXMap)
                            plannerForm.Show()

                        Else
                            Dim plannerForm As frmGasLat = New frmGasLat
                            plannerForm.set_is_a_Tactic(New_Tactic_id)
                            plannerForm.iniID(0, DORVANEXMap)
                            plannerForm.Show()
                        End If

                    ElseIf (Model = "JPCST") Then

                        If IsLoaded(frmRO_JP_Planner) = True Then
                            frmRO_JP_Planner.Close()
                        End If
                        Dim plannerForm As frmRO_JP_Planner = New frmRO_JP_Planner
                        plannerForm.set_is_a_Tactic(New_Tactic_id)
                        ' The JP planner's iniID gets only the ID, with no map.
                        plannerForm.iniID(0)
                        plannerForm.Show()

                    ElseIf (Model = "HOCST") Then

                        MsgBox("Not yet")
                    ElseIf (Model = "CLSUPER") Then
                        MsgBox("Not yet")


                    End If

                ElseIf (_AppID = Utilities.AppID.Analyzer Or _AppID = Utilities.AppID.Survey) Then
                    ' These start empty and are passed to getNew_OUTL_ID. The marker logo, tooltip
                    ' and list rows below use whatever they hold afterwards.
                    Dim OUTL_P1 As String = ""
                    Dim OUTL_NAME As String = ""
                    Dim ID_A1 As Integer
                    If (Model = "LAGAS") Then

                        Dim A As frmLAGAS_2Tabs = New frmLAGAS_2Tabs

                        ' The form gets the clicked point through INI and ID 0 through iniID. It
                        ' is shown modally, so the saved outlet ID can be read after it closes.
                        A.INI(True, lat, lng)
                        A.iniID(0, DORVANEXMap)

                        A.ShowDialog()
                        ID_A1 = A.getNew_OUTL_ID(OUTL_P1, OUTL_NAME)
                        ' An ID of 0 means nothing was saved. Create mode is switched off and no
                        ' marker is added.
                        If ID_A1 = 0 Then
                            MsgBox("No guardo")
                            TSB_NewOutlet.Checked = False
                            isCreateNewOutlet = False
                            Exit Sub
                        End If

                    ElseIf (Model = "NAGAS") Then

                        ' NAGAS opens its form modelessly and returns at once, so this handler
                        ' adds no marker or list row for it. Create mode is cleared before
                        ' returning.
                        Dim A As frmOnePAGERNorth = New frmOnePAGERNorth

                        A.INI_(True, lat, lng, DORVANEXMap)

                        A.Show()
                        TSB_NewOutlet.Checked = False
                        isCreateNewOutlet = False
                        Exit Sub

                    ElseIf (Model = "JPCST") Then


                        ' A version_RO_FORM of 0 picks the analyzer form and any other value the
                        ' survey form. Both are modal so the new ID can be read.
                        If version_RO_FORM = 0 Then


                            Dim A As frmJP_Analyzer = New frmJP_Analyzer

                            A.iniID(0, DORVANEXMap)

                            A.INI(True, lat, lng)

                            A.ShowDialog()
                            ID_A1 = A.getNew_OUTL_ID(OUTL_P1, OUTL_NAME)

                        Else

                            Dim A As frmJP_Survey = New frmJP_Survey
                            A.INI(True, lat, lng)
                            A.iniID(0, DORVANEXMap)
                            A.ShowDialog()
                            ID_A1 = A.getNew_OUTL_ID(OUTL_P1, OUTL_NAME)
                        End If

                        ' Unlike the LAGAS case, this exit on a 0 ID leaves create mode and its
                        ' toolbar button on.
                        If ID_A1 = 0 Then
                            MsgBox("didn`t save")
                            Exit Sub
                        End If
                    End If

                    ' The logo file is named after OUTL_P1. If that file is missing, JPCST falls
                    ' back to one fixed image and every other model to another.
                    Dim image As String = Logos_Dir & OUTL_P1 & ".png"

                    If IO.File.Exists(image) = False Then

                        If Model = "JPCST" Then
                            image = Logos_Dir & "CVS.png"
                        Else
                            image = Logos_Dir & "WHITE FLAG.png"
                        End If
                    End If
                    Dim bmpSrc As Bitmap = TryCast(System.Drawing.Image.FromFile(image), Bitmap)

                    ' The new marker is added and then fetched as the last one, so its tag, for
                    ' example "OUTLET|123|45", holds the saved ID and its index.
                    Dim marker As New GMapMarkerImage(New PointLatLng(lat, lng), bmpSrc, False)
                    Outlet_Overlay.Markers.Add(marker)

                    Dim m = Outlet_Overlay.Markers(Outlet_Overlay.Markers.Count - 1)

                    m.Tag = "OUTLET" & "|" & ID_A1 & "|" & (Outlet_Overlay.Markers.Count - 1).ToString
                    m.ToolTip = New GMapRoundedToolTip(marker)
                    m.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    m.ToolTipText = OUTL_NAME & vbCrLf & ID_A1.ToString

                    m.Size = New Size(20, 20)
                    m.IsVisible = True
                    m = Nothing

                    ' A red square is also drawn for the new outlet, using the same ID and name.
                    Outlet_Square_Theme(New PointLatLng(lat, lng), "", System.Drawing.Color.Red, ID_A1, OUTL_NAME, 23, 0)

                    'Add Outlet to TextBox
                    Dim newRow As DataRow = tbAutoComplete.NewRow()
                    ' The autocomplete table gets the outlet as "ID / name", with OUTL_P1 in its
                    ' second column.
                    newRow(0) = (ID_A1 & " / " & OUTL_NAME).ToString
                    newRow(1) = OUTL_P1.ToString
                    tbAutoComplete.Rows.Add(newRow)
                    ' dt_OUTL gets a matching row. cboOutlets is then refilled from it and set to
                    ' its last item, so the new outlet becomes the selection the Logo Action
                    ' button uses.
                    Dim Row_ As DataRow = dt_OUTL.NewRow

                    Row_("outl_id") = ID_A1
                    Row_("p1_br_name") = OUTL_P1
                    Row_("laty_num") = lat
                    Row_("lonx_num") = lng
                    Row_("outl_name") = OUTL_NAME
                    Row_("Name") = ID_A1 & "/ " & OUTL_NAME

                    dt_OUTL.Rows.Add(Row_)
                    FillStripComboBox(cboOutlets, dt_OUTL, False, "")
                    cboOutlets.SelectedIndex = cboOutlets.Items.Count - 1

                End If
                ' Create mode also ends after the Planner branch opens its form, and when _AppID
                ' matches neither branch.
                TSB_NewOutlet.Checked = False
                isCreateNewOutlet = False

            ElseIf TSB_LOCATION_INFO.Checked = True Then



                Dim placemarks As List(Of Placemark) = Nothing
                GMapProviders.GoogleMap.ApiKey = "YOUR_GOOGLE_API_KEY"

                ' GetPlacemarks reverse-geocodes the clicked point into a list of places. Any
                ' status other than OK is shown by its name.
                Dim statusCode = GMapProviders.GoogleMap.GetPlacemarks(New PointLatLng(lat, lng), placemarks)
                If (statusCode = GeoCoderStatusCode.OK) AndAlso (placemarks IsNot Nothing) Then

                    Dim count As Integer = 0
                    ' Only the first placemark that has an address is shown. Address, locality,
                    ' administrative area, neighbourhood and district appear on separate lines.
                    ' count stops later placemarks from opening more boxes.
                    For Each item As Placemark In placemarks

                        If Not String.IsNullOrEmpty(item.Address) Then
                            If count = 0 Then
                                DORVANEXInputBox.DORVANEXCollectDataInput1("Map Info: ", Convert.ToString(item.Address) & vbCrLf & Convert.ToString(item.LocalityName) & vbCrLf & Convert.ToString(item.AdministrativeAreaName) & vbCrLf & Convert.ToString(item.Neighborhood) & vbCrLf & Convert.ToString(item.DistrictName))
                            End If
                            count += 1
                        End If

                    Next

                Else
                    MsgBox(statusCode.ToString)
                End If

            ElseIf isDisplay_POI = True Then

                Dim dtPOI As DataTable = Nothing
                Dim q_ As String = ""
                Dim cat As String = ""
                ' The first search uses Market_Name to choose its input. For most markets it sends
                ' name terms joined by "|"; for Africa2017 it sends a category and no terms.
                If (Market_Name = "COLOMBIA") Then
                    q_ = "GASOLINA|GASOLINE|PUMA|BRIO|ESSO|TEXACO|BIOMAX|TERPEL"

                ElseIf (Market_Name Like "*LIMA*") Or (Market_Name Like "*PERU*") Then

                    q_ = "GASOLINA|GASOLINE|PUMA|REPSOL|PETROPERU|PETROAMERICA|PRIMAX|PECSA|GRIFO|"
                ElseIf (Market_Name = "Africa2017") Then
                    q_ = ""
                    cat = "gas_station"
                Else
                    q_ = "GASOLINA|GASOLINE|PUMA|REPSOL|BP|SHELL|PRIMAX|PECSA|"
                End If

                ' POIs are searched around the map centre, not the clicked point. Results from
                ' this search are only drawn, with needle markers.
                dtPOI = POI_FINDER.GetPOIgoogle(q_, cat, DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, True)

                If dtPOI.Rows.Count > 0 Then
                    For Each dp As DataRow In dtPOI.Rows
                        Dim mLogo = TryCast((System.Drawing.Image.FromFile(Logos_Dir & "needle.png")), Bitmap)

                        Dim mPOI = New GMapMarkerImage(New PointLatLng(CDbl(dp("lat")), CDbl(dp("lng"))), mLogo, True)

                        mPOI.ToolTipText = dp("name")
                        objectsPoi.Markers.Add(mPOI)

                    Next
                End If

                ' The second search uses another source with its own term and category choices.
                ' Its results are drawn with blue needles and also written to OUTL_POI.
                q_ = ""
                cat = ""
                If (Market_Name = "COLOMBIA") Then
                    q_ = "GASOLINA|GASOLINE|PUMA|BRIO|ESSO|TEXACO|BIOMAX|TERPEL"
                ElseIf (Market_Name Like "*LIMA*") Or (Market_Name Like "*PERU*") Then
                    q_ = "GASOLINA|GASOLINE|PUMA|REPSOL|PETROPERU|PETROAMERICA|PRIMAX|PECSA|GRIFO"
                ElseIf (Market_Name = "Africa2017") Then
                    q_ = ""
                    cat = "petrol-station"
                Else
                    q_ = ""
                    cat = "petrol-station"
                End If

                dtPOI = POI_FINDER.GetPOIhere(q_, cat, DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, True)

                If dtPOI.Rows.Count > 0 Then
                    For Each dp As DataRow In dtPOI.Rows

                        Dim mLogo = TryCast((System.Drawing.Image.FromFile(Logos_Dir & "needleBlue.png")), Bitmap)

                        Dim mPOI = New GMapMarkerImage(New PointLatLng(CDbl(dp("lat")), CDbl(dp("lng"))), mLogo, True)
                        mPOI.ToolTipText = dp("name")
                        objectsPoi.Markers.Add(mPOI)

                        Dim IDPOI As Integer = 0

                        ' The next ID is 1 when the table is empty, otherwise the largest OUTL_ID
                        ' plus one; for example, a maximum of 56 gives 57. The value is stored as
                        ' both ID and OUTL_ID.
                        If BD.QueryView("Select Count(*) From OUTL_POI").Rows(0).Item(0) = 0 Then

                            IDPOI += 1
                        Else

                            IDPOI = BD.QueryView("Select Max(OUTL_ID) From OUTL_POI;").Rows(0).Item(0) + 1
                        End If
                        ' Text is escaped for MySQL. Coordinates use the round-trip format with
                        ' invariant culture, so the decimal separator is always a point.
                        Dim poiName As String = MySqlHelper.EscapeString(Convert.ToString(dp("name")))
                        Dim poiVicinity As String = MySqlHelper.EscapeString(Convert.ToString(dp("vicinity")))
                        Dim poiLat As String = CDbl(dp("lat")).ToString("R", CultureInfo.InvariantCulture)
                        Dim poiLng As String = CDbl(dp("lng")).ToString("R", CultureInfo.InvariantCulture)
                        ' REPLACE INTO overwrites any existing row that has the same key.
                        Dim SQLTT As String = "replace into OUTL_POI(ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM,SUBURB) " & " values (" & IDPOI & "," & IDPOI & ",'" & poiName & "'," & poiLat & "," & poiLng & ",'" & poiVicinity & "');"

                        BD.QueryInsert(SQLTT)


                    Next
                End If


            ElseIf isMoveOutl = True Then

                Dim ForLat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
                Dim ForLng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng
                ' With no outlet chosen to move, nothing changes position. The click still resets
                ' Outlet_Clicked and OUTL_POS and hides the status label.
                If Outlet_ToMove <> "" Then


                    currentOutlet.Position = New PointLatLng(Double.Parse(ForLat), Double.Parse(ForLng))

                    ' The square is moved only while squares are shown and exist. OUTL_POS must
                    ' index the moved outlet's square.
                    If Ckbx_OUTL_SQUARES.Checked = True And objectsSquare.Markers.Count > 0 Then
                        Dim mOutlet = objectsSquare.Markers(OUTL_POS)
                        mOutlet.Position = New PointLatLng(Double.Parse(ForLat), Double.Parse(ForLng))

                    End If


                    'Save New Coordinates
                    Dim sqlStringFirma As String = "Update OUTL set  Moved=1, last_modified='" & AssembleDateTime(Now) & "', LONX_NUM=" & currentOutlet.Position.Lng.ToString("R", CultureInfo.InvariantCulture) & ", LATY_NUM=" & currentOutlet.Position.Lat.ToString("R", CultureInfo.InvariantCulture) & " Where OUTL_ID=" & Outlet_ToMove.ToString & ";"
                    ' The update sets Moved=1 and a last_modified timestamp along with the new
                    ' position. The move state is then cleared and the action list returns to its
                    ' first entry.
                    BD.QueryUpdate(sqlStringFirma)
                    currentOutlet = Nothing
                    isMoveOutl = False
                    Outlet_ToMove = ""
                    cboLogoAction.SelectedIndex = 0

                End If
                Outlet_Clicked = -1
                OUTL_POS = -1
                TS_LBL_STATUS.Visible = False
                ' DoEvents lets pending UI work, such as hiding the label, finish before the map
                ' is refreshed.
                Application.DoEvents()
                DORVANEXMap.Refresh()

            ElseIf isMoveTraff = True Then

                ' A traffic point moves only when both its ID and its marker are set.
                If (Traffic_ToMove <> "") And (Not currentTraffic Is Nothing) Then

                    currentTraffic.Position = New PointLatLng(Double.Parse(lat), Double.Parse(lng))
                    Dim sqlStringTraffic As String = "Update FLUJOS set LongX=" & currentTraffic.Position.Lng.ToString("R", CultureInfo.InvariantCulture) & ", LatiY=" & currentTraffic.Position.Lat.ToString("R", CultureInfo.InvariantCulture) & " Where ID=" & Traffic_ToMove.ToString & ";"
                    currentTraffic = Nothing
                    BD.QueryUpdate(sqlStringTraffic)
                    Traffic_ToMove = ""
                    ' When ApplicationEmpresaUser is "DORVANEX", move mode stays on so several
                    ' traffic points can be moved in a row. For any other user it ends after one
                    ' move.
                    If Not ApplicationEmpresaUser = "DORVANEX" Then
                        isMoveTraff = False
                        ckbxMoveTraffic.Checked = False
                    End If

                End If

            ElseIf isMoveDemo = True Then
                ' A demographic move lasts for one click. Its DMD_ID is quoted in the SQL as text,
                ' unlike the unquoted IDs in the other two updates.
                If (Demographic_ToMove <> "") And (Not currentDemographic Is Nothing) Then

                    currentDemographic.Position = New PointLatLng(Double.Parse(lat), Double.Parse(lng))
                    Dim currentPositionDemographic = currentDemographic.Position
                    Dim sqlStringDemographic As String = "Update D set LONX_NUM=" & currentPositionDemographic.Lng.ToString("R", CultureInfo.InvariantCulture) & ", LATY_NUM=" & currentPositionDemographic.Lat.ToString("R", CultureInfo.InvariantCulture) & " Where DMD_ID='" & Demographic_ToMove.ToString & "';"
                    currentDemographic = Nothing
                    BD.QueryUpdate(sqlStringDemographic)
                    isMoveDemo = False
                    ckbxMoveDemographic.Checked = False
                    Demographic_ToMove = ""
                End If
            End If
        End If
        ' Every path that reaches this point refreshes the map; the early exits above skip it.
        DORVANEXMap.Refresh()

    End Sub
    Private Sub DataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataToolStripMenuItem.Click
        Open_RO_FORM()
    End Sub

    Private Sub PhotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhotoToolStripMenuItem.Click

        ' These menu items act on whatever outlet Outlet_Clicked holds at the time.
        Dim PHOTOS As New MyPhotos1
        PHOTOS.iniID(Outlet_Clicked, DORVANEXMap)
        PHOTOS.Show(Me)
    End Sub

    Private Sub StreetviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StreetviewToolStripMenuItem.Click
        Dim StreetViewF As New FrmStreetViewGoogle
        ' The same query runs twice, once for latitude and once for longitude, and each value is
        ' narrowed to Single. An ID with no OUTL row makes Rows(0) throw.
        Dim LatCoord As Single = CSng(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0))
        Dim LongCoord As Single = CSng(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1))
        StreetViewF.ini_(LatCoord, LongCoord, Outlet_Clicked)
        StreetViewF.Width = Me.Width
        StreetViewF.Height = Me.Height
        StreetViewF.Show()
        ' As in the Street View action, the map is recentred on the coordinates the street view
        ' form holds after it is shown.
        DORVANEXMap.Position = New PointLatLng(StreetViewF._Latitudes, StreetViewF._Longitudes)
    End Sub

    Private Sub OutReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OutReviewToolStripMenuItem.Click

        Dim OUTL_REV As New OUTLET_REVIEW
        With OUTL_REV
            ' As in the Review action, the ID goes both to setselectedEDS_ID and, with the map, to
            ' iniID. Here the form is owned by the main form.
            .setselectedEDS_ID(Outlet_Clicked)
            .iniID(Outlet_Clicked, DORVANEXMap)
            .Show(Me)
        End With

    End Sub

End Class
