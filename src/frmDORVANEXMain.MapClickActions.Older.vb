Imports ZALLALIA.MYBCG.NET
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips

Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Handles both mouse buttons. A left click runs the first raised mode among demographic
    ''' creation, traffic creation, distance, polygon and circle. A right click runs outlet
    ''' creation, location info, POI search, or moving an outlet, traffic or demographic marker.
    ''' Because the modes form an ElseIf chain, one click acts on at most one mode.
    ''' </summary>
    Private Sub DORVANEXMap_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseClick
        'GET LAT ,LON bUT just after a marker click Release

        If Me.clickOnMarker Then
            Me.clickOnMarker = False
            Exit Sub
        End If
        If e.Button = MouseButtons.Left Then
            ' The clicked pixel position is converted to geographic coordinates and kept in the
            ' form fields, so the dialogs and the later branches all read the same point.
            Me.lat = Me.DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
            Me.lng = Me.DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng


            If Utilities.isCreateNewDemographic Then


                ' Demographic creation is a one-shot mode: the dialog gets the point, and a marker
                ' is added only when the dialog returns OK.
                Dim dlgMrkDMD As frmEditDemographic = New frmEditDemographic
                dlgMrkDMD.setLatLon(Me.lat, Me.lng)
                dlgMrkDMD.ShowDialog()
                If dlgMrkDMD.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim dirImage As String = Me.Logos_Dir & "pop.png"
                    Dim image As System.Drawing.Bitmap
                    ' Bitmap.FromFile throws if pop.png is missing from Logos_Dir, and TryCast
                    ' yields Nothing if the file does not load as a Bitmap.
                    image = TryCast(Bitmap.FromFile(dirImage), Bitmap)
                    Dim sum As GMapMarkerImage = New GMapMarkerImage(New PointLatLng(Me.lat, Me.lng), image)
                    Utilities.Demographics_Overlay.Markers.Add(sum)
                    ' The marker just added is the last item in the overlay, so this is the same
                    ' object as sum.
                    Dim MarkerS As GMapMarker = Utilities.Demographics_Overlay.Markers(Utilities.Demographics_Overlay.Markers.Count - 1)
                    ' The tag is pipe-delimited as kind|id|index, with index being the overlay
                    ' position. For example, with 4 markers already present the count becomes 5
                    ' and the tag ends in |4.
                    MarkerS.Tag = "Demographics" + "|" + dlgMrkDMD.getDMD_ID() & "|" & (Utilities.Demographics_Overlay.Markers.Count - 1).ToString
                    MarkerS.ToolTip = New GMapRoundedToolTip(sum)
                    MarkerS.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    MarkerS.ToolTipText = "Dmd ID: " & dlgMrkDMD.getDMD_ID()
                    MarkerS.Size = New Size(18, 18)
                    MarkerS.IsVisible = True
                    ' Only the local reference is dropped; the marker stays in the overlay.
                    MarkerS = Nothing

                End If
                ' The mode flag and its toggle are reset whether the dialog returned OK or was
                ' cancelled, so every new demographic needs the toggle again.
                Utilities.isCreateNewDemographic = False
                Me.tchNewDemographics.Checked = False
                Exit Sub

            ElseIf Utilities.isCreateNewTraffic Then
                Dim dlgMrkTraf As frmEditTraffic = New frmEditTraffic
                dlgMrkTraf.setLatLon(Me.lat, Me.lng)
                dlgMrkTraf.ShowDialog()
                If dlgMrkTraf.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim dirImage As String = Me.Logos_Dir & "TrafficSmall.png"
                    Dim image As System.Drawing.Bitmap
                    image = TryCast(Bitmap.FromFile(dirImage), Bitmap)
                    Dim sum As GMapMarkerImage = New GMapMarkerImage(New PointLatLng(Double.Parse(Me.lat), Double.Parse(Me.lng)), image)
                    Traffic_Overlay.Markers.Add(sum)

                    Dim MarkerS As GMapMarker = Traffic_Overlay.Markers(Traffic_Overlay.Markers.Count - 1)
                    ' Same kind|id|index tag layout as for demographics, with TRAFFIC as the kind
                    ' and the dialog's _ID as the id.
                    MarkerS.Tag = "TRAFFIC" + "|" + dlgMrkTraf._ID & "|" & (Traffic_Overlay.Markers.Count - 1).ToString
                    MarkerS.ToolTip = New GMapRoundedToolTip(sum)
                    MarkerS.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    MarkerS.ToolTipText = "ID: " & dlgMrkTraf._ID & "-"
                    MarkerS.Size = New Size(18, 18)
                    MarkerS.IsVisible = True
                    MarkerS = Nothing
                End If
                ' Traffic creation is one-shot as well and ends whatever the dialog returned.
                Utilities.isCreateNewTraffic = False
                Me.CkBxNewTraffic.Checked = False
                Exit Sub


            ElseIf Me.isDistcalc Then
                ' Distance mode is not cleared here, so every further left click adds one more
                ' point to the measurement.
                Me.AddPoint_for_Distance(New PointLatLng(Me.lat, Me.lng))
                Exit Sub
            ElseIf Draw_Poly_Flag And Not Edit_Polygon Then
                Utilities.AddPoint_for_Polygon(New PointLatLng(Me.lat, Me.lng))
                Utilities.RegeneratePolygon(Me.DORVANEXMap)
                Me.Marker_Pos += 1

                Exit Sub

            ElseIf Draw_Circle_Flag Then
                Dim circle As GMapPolygon = Nothing
                Dim myPosition As PointLatLng = New PointLatLng(Me.lat, Me.lng)
                ' The circle is a polygon built around the clicked point by DrawCircleSCB.
                circle = New GMapPolygon(Utilities.DrawCircleSCB(myPosition, 2), "Circle")

                Utilities.Circle_Overlay.Polygons.Add(circle)
                ' The shared circle overlay is attached to the map only on the first circle; later
                ' circles just add polygons to it.
                If Not DORVANEXMap.Overlays.Contains(Utilities.Circle_Overlay) Then
                    DORVANEXMap.Overlays.Add(Utilities.Circle_Overlay)
                End If
                ' Circle mode ends after a single circle.
                Draw_Circle_Flag = False
                Exit Sub

            End If

        ElseIf e.Button = MouseButtons.Right Then
            Me.lat = Me.DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
            Me.lng = Me.DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng
            ' Outlet creation takes right clicks so that left-click tools stay independent.
            If Utilities.isCreateNewOutlet Then

                ' A point rejected by IS_NB_With_in_Bounds is ignored without clearing the mode,
                ' so the user can simply click again inside the bounds.
                If Not IS_NB_With_in_Bounds(Me.lat, Me.lng) Then
                    Exit Sub
                End If
                If _AppID = Utilities.AppID.Planner Then

                    ' Both values are reset before the dialog, so a cancel flag left over from an
                    ' earlier run cannot abort this one.
                    Me.Outlet_Clicked = 0
                    Utilities.NB_Cancel_Early = False


                    Utilities.New_EDS = True
                    Dim My_New_Outlet As New Save_Tac_Frm
                    My_New_Outlet.setLatLon(Me.lat, Me.lng)
                    My_New_Outlet.ShowDialog()
                    ' When the dialog reports an early cancel, the handler leaves with
                    ' isCreateNewOutlet still set and skips the final refresh.
                    If Utilities.NB_Cancel_Early Then
                        Exit Sub

                    End If

                    ' fY_coord takes the latitude and fX_coord the longitude.
                    fY_coord = lat
                    fX_coord = lng

                    ' A positive New_Tactic_id has its rows in CR removed by the SQL before the
                    ' outlet form opens; zero or a negative value skips the delete.
                    If Utilities.New_Tactic_id > 0 Then
                        BD.QueryDelete("delete from CR where tactic_id=" & Utilities.New_Tactic_id)
                    End If
                    ' Model picks the outlet form. For LAGAS and NAGAS, Version1 of 11 or more
                    ' selects the newer planner form, and any open frmGasLat is closed first.
                    If Model = "LAGAS" Or Model = "NAGAS" Then

                        If IsLoaded(frmGasLat) Then
                            frmGasLat.Close()
                        End If
                        If Version1 >= 11 Then
                            Dim outletForm As frmGasLatNew2planner = New frmGasLatNew2planner
                            outletForm.set_is_a_Tactic(Utilities.New_Tactic_id)
                            outletForm.iniID(0, DORVANEXMap)
                            ' The form is shown non-modally, so this handler goes on at once and
                            ' clears the creation mode while the form is still open.
                            outletForm.Show()
                        Else
                            Dim outletForm As frmGasLat = New frmGasLat
                            outletForm.set_is_a_Tactic(Utilities.New_Tactic_id)
                            outletForm.iniID(0, DORVANEXMap)
                            outletForm.Show()
                        End If


                    ElseIf Model = "JPCST" Then
                        If IsLoaded(frmRO_JP_Planner) Then
                            frmRO_JP_Planner.Close()
                        End If
                        Dim outletForm As frmRO_JP_Planner = New frmRO_JP_Planner
                        outletForm.set_is_a_Tactic(Utilities.New_Tactic_id)
                        outletForm.iniID(0)
                        outletForm.Show()
                    ElseIf Model = "HOCST" Then
                        ' HOCST and CLSUPER only show a message, and the mode is then cleared
                        ' further down.
                        MsgBox("Not yet")

                    ElseIf Model = "CLSUPER" Then
                        MsgBox("Not yet")
                    End If


                ElseIf _AppID = Utilities.AppID.Analyzer Or _AppID = Utilities.AppID.Survey Then
                    ' New_p1_br_name and New_outl_name are passed to getNew_OUTL_ID and are later
                    ' used for the logo file name, the tooltip and the table rows.
                    Dim New_p1_br_name As String = ""
                    Dim New_outl_name As String = ""
                    Dim New_Outlet As Integer = 0
                    If Model = "LAGAS" Then

                        Dim Piloto As frmLAGAS_2Tabs = New frmLAGAS_2Tabs
                        Piloto.INI(True, CType(Me.lat, Single), CType(Me.lng, Single))
                        Piloto.iniID(0, DORVANEXMap)
                        Piloto.ShowDialog()
                        New_Outlet = Piloto.getNew_OUTL_ID(New_p1_br_name, New_outl_name)

                        ' A returned id of 0 means nothing was saved. The mode is cleared and no
                        ' marker is added.
                        If New_Outlet = 0 Then
                            MsgBox("No guardo")
                            Me.TSB_NewOutlet.Checked = False
                            Utilities.isCreateNewOutlet = False
                            Exit Sub
                        End If

                    ElseIf Model = "NAGAS" Then
                        ' NAGAS uses a non-modal form. The handler clears the mode and leaves
                        ' right away, so no marker or table row is added here.
                        Dim AgregarOutlet As frmOnePAGERNorth = New frmOnePAGERNorth
                        AgregarOutlet.INI_(True, CType(Me.lat, Single), CType(Me.lng, Single), Me.DORVANEXMap)
                        AgregarOutlet.Show()
                        Me.TSB_NewOutlet.Checked = False
                        Utilities.isCreateNewOutlet = False
                        Exit Sub

                    ElseIf Model = "JPCST" Then

                        ' version_RO_FORM 0 selects the analyzer form and any other value the
                        ' survey form. Both are modal and hand back the new id in the same way.
                        If version_RO_FORM = 0 Then
                            Dim outletForm As frmJP_Analyzer = New frmJP_Analyzer
                            outletForm.iniID(0, DORVANEXMap)
                            outletForm.INI(True, CType(Me.lat, Single), CType(Me.lng, Single))
                            outletForm.ShowDialog()
                            New_Outlet = outletForm.getNew_OUTL_ID(New_p1_br_name, New_outl_name)
                        Else
                            Dim outletForm As frmJP_Survey = New frmJP_Survey
                            outletForm.INI(True, CType(Me.lat, Single), CType(Me.lng, Single))
                            outletForm.iniID(0, DORVANEXMap)
                            outletForm.ShowDialog()
                            New_Outlet = outletForm.getNew_OUTL_ID(New_p1_br_name, New_outl_name)
                        End If
                        ' Unlike the LAGAS case, an unsaved JPCST outlet leaves the creation mode
                        ' on.
                        If New_Outlet = 0 Then
                            MsgBox("didn`t save")


                            Exit Sub
                        End If


                    End If
                    ' The logo is looked up as "<brand>.png". If that file does not exist, JPCST
                    ' falls back to CVS.png and every other model to WHITE FLAG.png.
                    Dim dirImage As String = Me.Logos_Dir & New_p1_br_name & ".png"
                    If Not System.IO.File.Exists(dirImage) Then
                        If Model = "JPCST" Then
                            dirImage = Me.Logos_Dir & "CVS.png"
                        Else
                            dirImage = Me.Logos_Dir & "WHITE FLAG.png"
                        End If

                    End If
                    Dim image As System.Drawing.Bitmap
                    image = TryCast(Bitmap.FromFile(dirImage), Bitmap)
                    Dim sum As GMapMarkerImage = New GMapMarkerImage(New PointLatLng(Me.lat, Me.lng), image)
                    Outlet_Overlay.Markers.Add(sum)

                    Dim MarkerS As GMapMarker = Outlet_Overlay.Markers(Outlet_Overlay.Markers.Count - 1)
                    ' The outlet tag follows the same kind|id|index layout as the other marker
                    ' tags.
                    MarkerS.Tag = "OUTLET" + "|" & New_Outlet & "|" & (Outlet_Overlay.Markers.Count - 1).ToString
                    MarkerS.ToolTip = New GMapRoundedToolTip(sum)
                    MarkerS.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    ' The tooltip has two lines: the outlet name, then its id.
                    MarkerS.ToolTipText = New_outl_name & vbCrLf & New_Outlet
                    MarkerS.Size = New Size(20, 20)
                    MarkerS.IsVisible = True
                    MarkerS = Nothing

                    Outlet_Square_Theme(New PointLatLng(Me.lat, Me.lng), "", Color.Red, New_Outlet, New_outl_name, 23, 0)


                    ' The autocomplete row stores "id / name" in column 0 and the brand in column
                    ' 1.
                    Dim dr As DataRow = Me.tbAutoComplete.NewRow
                    dr(0) = (New_Outlet & " / " & New_outl_name).ToString
                    dr(1) = New_p1_br_name.ToString
                    Me.tbAutoComplete.Rows.Add(dr)

                    ' The new outlet is also appended to the cached outlet table, so the combo box
                    ' can be rebuilt without querying again.
                    Dim rTempOutl As DataRow = Utilities.dt_OUTL.NewRow


                    rTempOutl("outl_id") = New_Outlet

                    rTempOutl("p1_br_name") = New_p1_br_name
                    rTempOutl("laty_num") = Me.lat
                    rTempOutl("lonx_num") = Me.lng

                    rTempOutl("outl_name") = New_outl_name
                    rTempOutl("Name") = (New_Outlet & "/ " & New_outl_name)

                    Utilities.dt_OUTL.Rows.Add(rTempOutl)

                    FillStripComboBox(Me.cboOutlets, Utilities.dt_OUTL, False, "")
                    ' After the refill the last combo item is selected.
                    Me.cboOutlets.SelectedIndex = Me.cboOutlets.Items.Count - 1


                End If

                ' Reached by the Planner path and by completed Analyzer or Survey paths, so outlet
                ' creation ends after one placement.
                Me.TSB_NewOutlet.Checked = False
                Utilities.isCreateNewOutlet = False
                Exit Sub
            ElseIf Me.TSB_LOCATION_INFO.Checked Then

                Dim placemarks As List(Of Placemark) = Nothing
                Dim statusCode As GeoCoderStatusCode
                GMapProviders.GoogleMap.ApiKey = "YOUR_GOOGLE_MAPS_API_KEY"
                ' Reverse geocoding of the clicked point goes through the Google provider and
                ' fills placemarks.
                statusCode = GMapProviders.GoogleMap.GetPlacemarks(New PointLatLng(Me.lat, Me.lng), placemarks)

                If statusCode = GeoCoderStatusCode.OK AndAlso placemarks IsNot Nothing Then

                    Dim i As Integer = 0
                    ' Only the first placemark with a non-empty address is shown. i counts the
                    ' addressed placemarks, so later ones are skipped.
                    For Each placemark As Placemark In placemarks


                        If Not String.IsNullOrEmpty(placemark.Address) Then
                            If i = 0 Then

                                DORVANEXInputBox.DORVANEXCollectDataInput1("Map Info: ", Convert.ToString(placemark.Address) & vbCrLf & Convert.ToString(placemark.LocalityName) & vbCrLf & Convert.ToString(placemark.AdministrativeAreaName) & vbCrLf &
                                                       Convert.ToString(placemark.Neighborhood) & vbCrLf & Convert.ToString(placemark.DistrictName))
                            End If

                            i = i + 1
                        End If
                    Next
                Else
                    ' On failure, or when no placemarks come back, the status code name is shown
                    ' instead.
                    MsgBox(statusCode.ToString())
                End If

            ElseIf Me.isDisplay_POI Then

                ' The POI search runs two lookups around the map's current centre, not the clicked
                ' point. Google results get needle.png markers, and HERE results get
                ' needleBlue.png markers and are also stored in OUTL_POI.
                Dim dtGas As DataTable
                Dim inputt As String = ""
                Dim input1 As String = ""

                ' Market_Name selects a pipe-separated keyword list. Market names containing LIMA
                ' or PERU share one list, and Africa2017 searches by category in input1 instead.
                If Market_Name = "COLOMBIA" Then

                    inputt = "GASOLINA|GASOLINE|PUMA|BRIO|ESSO|TEXACO|BIOMAX|TERPEL"
                ElseIf Market_Name Like "*LIMA*" Or Market_Name Like "*PERU*" Then
                    inputt = "GASOLINA|GASOLINE|PUMA|REPSOL|PETROPERU|PETROAMERICA|PRIMAX|PECSA|GRIFO|"
                ElseIf Market_Name = "Africa2017" Then
                    inputt = ""
                    input1 = "gas_station"

                Else

                    inputt = "GASOLINA|GASOLINE|PUMA|REPSOL|BP|SHELL|PRIMAX|PECSA|"

                End If

                dtGas = POI_FINDER.GetPOIgoogle(inputt, input1, Me.DORVANEXMap.Position.Lat, Me.DORVANEXMap.Position.Lng, True)

                If dtGas.Rows.Count > 0 Then
                    For Each fl As DataRow In dtGas.Rows
                        Dim image As System.Drawing.Bitmap
                        image = TryCast(Bitmap.FromFile(Me.Logos_Dir & "needle.png"), Bitmap)
                        Dim sum As GMapMarkerImage

                        sum = New GMapMarkerImage(New PointLatLng(fl("lat"), fl("lng")), image, True)
                        sum.ToolTipText = fl("name")
                        objectsPoi.Markers.Add(sum)

                    Next
                End If

                inputt = ""
                input1 = ""
                ' Keywords are rebuilt for the second lookup. Outside the named markets only the
                ' petrol-station category is passed.
                If Market_Name = "COLOMBIA" Then
                    inputt = "GASOLINA|GASOLINE|PUMA|BRIO|ESSO|TEXACO|BIOMAX|TERPEL"
                ElseIf Market_Name Like "*LIMA*" Or Market_Name Like "*PERU*" Then
                    inputt = "GASOLINA|GASOLINE|PUMA|REPSOL|PETROPERU|PETROAMERICA|PRIMAX|PECSA|GRIFO"
                ElseIf Market_Name = "Africa2017" Then
                    inputt = ""
                    input1 = "petrol-station"

                Else
                    inputt = ""
                    input1 = "petrol-station"
                End If


                dtGas = POI_FINDER.GetPOIhere(inputt, input1, Me.DORVANEXMap.Position.Lat, Me.DORVANEXMap.Position.Lng, True)
                If dtGas.Rows.Count > 0 Then
                    For Each fl As DataRow In dtGas.Rows
                        Dim image As System.Drawing.Bitmap
                        image = TryCast(Bitmap.FromFile(Me.Logos_Dir & "needleBlue.png"), Bitmap)
                        Dim sum As GMapMarkerImage

                        sum = New GMapMarkerImage(New PointLatLng(fl("lat"), fl("lng")), image, True)
                        sum.ToolTipText = fl("name")
                        objectsPoi.Markers.Add(sum)
                        'here: start : insert Data to OUTL_POI

                        Dim ID As Integer = 0
                        ' A new ID is computed for every row: 1 when OUTL_POI is empty, otherwise
                        ' the largest OUTL_ID plus 1. For example, a max of 41 gives 42. Because
                        ' the query runs inside the loop, each row sees the one inserted before
                        ' it.
                        If BD.QueryView("Select Count(*) From OUTL_POI").Rows(0)(0) = 0 Then
                            ID = ID + 1
                        Else
                            ID = BD.QueryView("Select Max(OUTL_ID) From OUTL_POI;").Rows(0)(0) + 1

                        End If
                        ' InvariantCulture keeps a dot as the decimal separator, so a latitude is
                        ' written as 4.65 even on systems whose locale writes 4,65.
                        Dim poiLat As String = CDbl(fl("lat")).ToString(System.Globalization.CultureInfo.InvariantCulture)
                        Dim poiLng As String = CDbl(fl("lng")).ToString(System.Globalization.CultureInfo.InvariantCulture)
                        ' Single quotes and backslashes are stripped so the name and vicinity fit
                        ' inside the quoted SQL literals.
                        Dim poiName As String = Convert.ToString(fl("name")).Replace("'", "").Replace("\", "")
                        Dim poiVicinity As String = Convert.ToString(fl("vicinity")).Replace("'", "").Replace("\", "")
                        ' The same value fills both ID and OUTL_ID, and "replace into" overwrites
                        ' any row that already has that key.
                        Dim sqlSTR As String = "replace into OUTL_POI(ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM,SUBURB)  values (" & ID & "," & ID & ",'" & poiName & "'," & poiLat & "," & poiLng & ",'" & poiVicinity & "');"

                        BD.QueryInsert(sqlSTR)


                        'here: end : insert Data to OUTL_POI
                    Next
                End If

            ElseIf Utilities.isMoveOutl Then
                ' The move target is converted again from the click at Single precision instead of
                ' reusing Me.lat and Me.lng.
                Dim lati As Single = CType(Me.DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat, Single)
                Dim longi As Single = CType(Me.DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng, Single)

                ' An empty Outlet_ToMove means no outlet has been picked. The click then only
                ' resets the selection state below and leaves isMoveOutl set.
                If Outlet_ToMove <> "" Then
                    Me.currentOutlet.Position = New PointLatLng(Double.Parse(lati), Double.Parse(longi))
                    ' When outlet squares are shown, the square marker at OUTL_POS is moved
                    ' together with the outlet marker.
                    If Me.Ckbx_OUTL_SQUARES.Checked And Utilities.objectsSquare.Markers.Count > 0 Then

                        Dim tempMarker As GMapMarker = Utilities.objectsSquare.Markers(OUTL_POS)
                        tempMarker.Position = New PointLatLng(Double.Parse(lati), Double.Parse(longi))

                    End If



                    ' The outlet row is flagged Moved=1 and stamped with the current time, and its
                    ' coordinates are written in invariant format.
                    Dim sqlStr = "Update OUTL set  Moved=1, last_modified='" & Utilities.AssembleDateTime(Now) & "', LONX_NUM=" & Me.currentOutlet.Position.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", LATY_NUM=" & Me.currentOutlet.Position.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where OUTL_ID=" & Me.Outlet_ToMove.ToString & ";"

                    BD.QueryUpdate(sqlStr)
                    ' The move state is cleared only after the update, because the SQL reads
                    ' currentOutlet's position and Outlet_ToMove.
                    Me.currentOutlet = Nothing
                    Utilities.isMoveOutl = False
                    Me.Outlet_ToMove = ""
                    Me.cboLogoAction.SelectedIndex = 0


                End If

                ' These resets run whether or not an outlet was moved, clearing the clicked outlet
                ' and square position.
                Me.Outlet_Clicked = -1
                OUTL_POS = -1
                Me.TS_LBL_STATUS.Visible = False
                ' DoEvents lets pending window messages run before the map is redrawn.
                System.Windows.Forms.Application.DoEvents()
                Me.DORVANEXMap.Refresh()

            ElseIf Utilities.isMoveTraff Then

                ' A traffic move needs both the id and the marker picked earlier.
                If Me.Traffic_ToMove <> "" And Not Me.currentTraffic Is Nothing Then

                    Me.currentTraffic.Position = New PointLatLng(Double.Parse(Me.lat), Double.Parse(Me.lng))
                    ' The SQL string is built from the marker's position before currentTraffic is
                    ' set to Nothing, which is why this order matters.
                    Dim sqlStr = "Update FLUJOS set LongX=" & Me.currentTraffic.Position.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", LatiY=" & Me.currentTraffic.Position.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where ID=" & Me.Traffic_ToMove.ToString & ";"
                    Me.currentTraffic = Nothing

                    BD.QueryUpdate(sqlStr)

                    Me.Traffic_ToMove = ""
                    ' For one particular ApplicationEmpresaUser value the move mode stays on, so
                    ' several traffic markers can be moved in a row. For any other value it ends
                    ' after one move.
                    If ApplicationEmpresaUser <> "DORVANEX" Then
                        Utilities.isMoveTraff = False
                        Me.ckbxMoveTraffic.Checked = False
                    End If


                End If
            ElseIf Utilities.isMoveDemo Then

                If Me.Demographic_ToMove <> "" And Not Me.currentDemographic Is Nothing Then

                    Me.currentDemographic.Position = New PointLatLng(Double.Parse(Me.lat), Double.Parse(Me.lng))
                    ' DMD_ID is compared as quoted text, unlike the numeric ids in the outlet and
                    ' traffic updates.
                    BD.QueryUpdate("Update D set LONX_NUM=" & Me.currentDemographic.Position.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", LATY_NUM=" & Me.currentDemographic.Position.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where DMD_ID='" & Me.Demographic_ToMove.ToString & "';")
                    Me.currentDemographic = Nothing
                    Utilities.isMoveDemo = False
                    Me.ckbxMoveDemographic.Checked = False
                    Me.Demographic_ToMove = ""
                End If


            End If
        Else
            ' Clicks with any other button leave without a refresh.
            Exit Sub
        End If

        ' Reached by the right-click branches that do not exit early, and by a left click when no
        ' mode matched.
        Me.DORVANEXMap.Refresh()

    End Sub

    Private Sub DataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataToolStripMenuItem.Click
        Me.Open_RO_FORM()
    End Sub

    Private Sub PhotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhotoToolStripMenuItem.Click
        ' The photo form is opened for the outlet last clicked and is owned by the main form.
        Dim fr As MyPhotos1 = New MyPhotos1
        fr.iniID(Me.Outlet_Clicked, Me.DORVANEXMap)
        fr.Show(Me)
    End Sub

    Private Sub StreetviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StreetviewToolStripMenuItem.Click
        Dim st As frmStreetViewGoogle = New frmStreetViewGoogle()

        ' The same query runs twice, reading LATY_NUM from column 0 and LONX_NUM from column 1.
        ' Rows(0) throws when Outlet_Clicked matches no outlet row.
        st.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Me.Outlet_Clicked).Rows(0)(0), BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Me.Outlet_Clicked).Rows(0)(1), Me.Outlet_Clicked)
        st.Width = Me.Width
        st.Height = Me.Height
        st.Show()
        ' The map is recentred from the street view form's _Latitudes and _Longitudes, read right
        ' after Show.
        Me.DORVANEXMap.Position = New GMap.NET.PointLatLng(CDbl(st._Latitudes), CDbl(st._Longitudes))
    End Sub

    Private Sub OutReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OutReviewToolStripMenuItem.Click
        Dim reviewForm As OUTLET_REVIEW = New OUTLET_REVIEW
        With reviewForm
            ' The review form receives the clicked outlet id both as its selected id and for its
            ' initialisation with the map.
            .setselectedEDS_ID(Me.Outlet_Clicked)
            .iniID(Me.Outlet_Clicked, Me.DORVANEXMap)
            .Show(Me)


        End With
    End Sub


End Class
