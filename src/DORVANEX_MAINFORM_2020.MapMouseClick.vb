Imports System.IO
Imports System.Security.Cryptography
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Data.OleDb
Imports System.IO.Ports
Imports Newtonsoft.Json
Imports GMap.NET.WindowsForms.ToolTips
Imports ZedGraph
Imports System.Net.Mail
Imports Syncfusion.Windows.Forms
Imports Syncfusion.WinForms.GridConverter
Imports Syncfusion.XlsIO
Imports Syncfusion.GridConverter
Imports GoogleDirections
Imports System.Math
Imports Syncfusion.Styles2016
Imports System.Data.SqlClient
Imports System.Data
Imports Syncfusion.Drawing
Imports Syncfusion.XlsIO.Implementation
Imports System.Device.Location
Imports Catfood.Shapefile
Imports System.Dynamic
Imports System.Globalization
Imports Microsoft.Web.WebView2.WinForms
Imports StreetView
Imports System.Text.RegularExpressions.RegexOptions
Imports Microsoft.Web.WebView2
Imports Newtonsoft.Json.Linq
Imports Syncfusion.XlsIO.Parser.Biff_Records

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm


    ''' <summary>
    ''' Handles clicks on the map by mode. The left button either creates a demographic or traffic
    ''' point, adds a distance or polygon point, or places a circle. The right button either creates
    ''' an outlet, opens location info, loads nearby points of interest, or finishes moving an
    ''' outlet, traffic point or demographic. Mode flags set elsewhere (toolbar checkboxes and
    ''' marker handlers) decide which branch runs, and each one-shot mode clears its own flag and
    ''' checkbox when it finishes. The other handlers track the hovered polygon marker while a
    ''' polygon is drawn, reload translations when the language setting changes, start sync in
    ''' either direction, and keep Action_String equal to the logo action combo's text.
    ''' </summary>
    Private Sub DORVANEXMap_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DORVANEXMap.MouseClick
        ' A marker click sets clickOnMarker just before this event fires, so the flag is consumed
        ' here and the map click is ignored. In distance or polygon mode the click falls through,
        ' so points can still be placed on top of existing markers.
        If clickOnMarker = True And isDistcalc = False And Draw_Poly_Flag = False Then
            clickOnMarker = False
            Exit Sub
        End If


        If e.Button = MouseButtons.Left Then
            ' lat and lng are shared fields, and the dialogs and branches below read them after
            ' this point.
            lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
            lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng

            If isCreateNewDemographic Then
                If _AppID = Utilities.AppID.Analyzer Then
                    ' The new id is the largest DMD_ID plus one, or 1 when the table is empty
                    ' (COALESCE turns a null max into 0). For example, a max of 41 gives 42.
                    Dim newDemo_ID As String = BD.QueryView("Select COALESCE(MAX(DMD_ID),0)+1 From D").Rows(0).Item(0)


                    ' The row is inserted before the edit dialog opens. That is why
                    ' Create_New_DMD_AREA can receive an id that already exists, and the row stays
                    ' even when the dialog is not confirmed.
                    BD.QueryUpdate("Insert Into D (DMD_ID, TYPE_OF_D,TACTIC_ID, LATY_NUM, LONX_NUM)  Values( '" & newDemo_ID & "',0, 0," & Convert.ToString(lat, CultureInfo.InvariantCulture) & ", " & Convert.ToString(lng, CultureInfo.InvariantCulture) & ")") ' TYPE_OF_D=0 Aqui se crean los Demograficos por default

                    Dim FrmNewDemographic As New FrmEditDemographic
                    With FrmNewDemographic
                        .setLatLon(CSng(lat), CSng(lng))
                        .Create_New_DMD_AREA(newDemo_ID)

                        .ShowDialog()


                    End With


                    ' The map marker is only added when the dialog returns OK. The database row
                    ' from above is kept either way.
                    If FrmNewDemographic.DialogResult = DialogResult.OK Then

                        Dim output As String = Resources_Dir & "pop.png"

                        Dim thumbNail As Bitmap = TryCast(Image.FromFile(output), Bitmap)


                        Dim marker As New MYBCG.NET.GMapMarkerImage(New PointLatLng(lat, lng), thumbNail, False)

                        Demographics_Overlay.Markers.Add(marker)
                        ' The marker just added is read back as the last item, so its index is
                        ' Count - 1.
                        Dim mark As GMapMarker = Demographics_Overlay.Markers.Item(Demographics_Overlay.Markers.Count - 1)
                        ' The tag format is kind|id|overlay index. For example, with id 42 and six
                        ' markers on the overlay, the tag is "Demographics|42|5".
                        mark.Tag = "Demographics" & "|" & newDemo_ID & "|" & (Demographics_Overlay.Markers.Count - 1).ToString

                        mark.ToolTip = New GMapRoundedToolTip(marker)
                        mark.ToolTipMode = MarkerTooltipMode.OnMouseOver
                        mark.ToolTipText = "Dmd ID: " & newDemo_ID
                        mark.Size = New Size(18, 18)
                        mark.IsVisible = True
                    End If
                End If
                ' Create mode is cleared after one click, whatever the app id or dialog result
                ' was, so each new demographic needs the checkbox again.
                isCreateNewDemographic = False
                tchNewDemographics.Checked = False
            ElseIf isCreateNewTraffic Then

                Dim FrmTraffic As New frmEditTraffic
                FrmTraffic.setLatLon(CSng(lat), CSng(lng))



                ' The traffic record's id is read from the form's _ID only after the dialog closes
                ' with OK.
                FrmTraffic.ShowDialog()

                If FrmTraffic.DialogResult = DialogResult.OK Then

                    Dim output As String = Logos_Dir & "TrafficSmall.png"

                    Dim thumbNail As Bitmap = TryCast(Image.FromFile(output), Bitmap)
                    Dim marker As New MYBCG.NET.GMapMarkerImage(New PointLatLng(Double.Parse(lat), Double.Parse(lng)), thumbNail, False)

                    Traffic_Overlay.Markers.Add(marker)


                    Dim mark As GMapMarker = Traffic_Overlay.Markers.Item(Traffic_Overlay.Markers.Count - 1)

                    ' The tag uses the same kind|id|index format as the other overlays, with the
                    ' id taken from the traffic form.
                    mark.Tag = "TRAFFIC" & "|" & FrmTraffic._ID & "|" & (Traffic_Overlay.Markers.Count - 1).ToString

                    mark.ToolTip = New GMapRoundedToolTip(marker)
                    mark.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    mark.ToolTipText = "ID: " & FrmTraffic._ID & "-"

                    mark.Size = New Size(18, 18)
                    mark.IsVisible = True

                End If
                ' Like demographic creation, traffic creation is one-shot and unchecks its toolbar
                ' box.
                isCreateNewTraffic = False
                CkBxNewTraffic.Checked = False
            ElseIf isDistcalc Then
                AddPoint_for_Distance(New PointLatLng(lat, lng))

            ElseIf Draw_Poly_Flag = True And Edit_Polygon = False Then

                ' Each click appends a vertex, the polygon is redrawn, and Marker_Pos counts the
                ' vertices placed so far. Edit_Polygon blocks adding vertices while an existing
                ' polygon is being edited.
                AddPoint_for_Polygon(New PointLatLng(lat, lng))
                RegeneratePolygon(DORVANEXMap)

                Marker_Pos += 1
            ElseIf Draw_Circle_Flag = True Then
                Dim p As PointLatLng = New PointLatLng(lat, lng)
                ' The circle is centred on the click point and added to Circle_Overlay. The
                ' overlay is attached to the map the first time only, so it is never registered
                ' twice.
                Dim gpOL As GMapPolygon = New GMapPolygon(DrawCircleSCB(p, 2), "Circle")
                Circle_Overlay.Polygons.Add(gpOL)
                If Not DORVANEXMap.Overlays.Contains(Circle_Overlay) Then
                    DORVANEXMap.Overlays.Add(Circle_Overlay)
                End If
                ' Circle drawing is one-shot, so the next left click goes back to the other modes.
                Draw_Circle_Flag = False
            End If

        ElseIf e.Button = MouseButtons.Right Then

            lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
            lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng


            ' Outlet creation is on the right button, and only inside the study boundary. A click
            ' outside keeps the mode active so the user can click again.
            If isCreateNewOutlet = True Then
                If IS_NB_With_in_Bounds(lat, lng) = False Then
                    Dim iRet2 As MsgBoxResult = MsgBox("Outside study boundary...")
                    Exit Sub
                End If

                If _AppID = Utilities.AppID.Planner Then 'DORVANEX Planner
                    Outlet_Clicked = 0  ' This must be <> 0 in order to update, with 0 to insert
                    ' Both shared flags are reset before Save_Tac_Frm opens, so a cancel from an
                    ' earlier run cannot carry over. The dialog sets NB_Cancel_Early to abort
                    ' here.
                    Utilities.NB_Cancel_Early = False
                    Utilities.New_EDS = True

                    Dim FrmSaveTac As New Save_Tac_Frm
                    FrmSaveTac.setLatLon(CSng(lat), CSng(lng))
                    FrmSaveTac.ShowDialog()
                    If NB_Cancel_Early = True Then
                        Exit Sub
                    End If
                    ' The chosen coordinates are kept in fY_coord and fX_coord for the planner
                    ' forms opened next.
                    fY_coord = lat
                    fX_coord = lng

                    ' DORVANEX Planner
                    If Model = "LAGAS" Then  ' Declare the OUTLET_ID 
                        ' The form is picked by Version1 and Active_Product. Version 20 with
                        ' product 2 takes the second branch. Version 15 with product 3 falls to
                        ' the last branch, because the first needs 18 or higher and the second
                        ' excludes product 3.
                        If Version1 >= 18 And Active_Product = 3 Then

                            With New frm_OnePG_CST
                                .set_is_a_Tactic(New_Tactic_id)
                                .set_is_NBuild(True, lat, lng)
                                .iniID(0, DORVANEXMap)

                                .Show()
                            End With

                        ElseIf Version1 >= 11 And Not Active_Product = 3 Then  'looks like with product 3, the other version is not working 
                            With New frmGasLatNew2planner  ' The version where inserts and update are clearly separated.... this is the most advanced version
                                .set_is_a_Tactic(New_Tactic_id)
                                .iniID(0, DORVANEXMap)

                                .Show()
                            End With

                        Else
                            ' An already open frmGasLat is closed before a new instance is shown,
                            ' so only one stays open. The same applies to frmRO_JP_Planner below.
                            If IsLoaded(frmGasLat) Then frmGasLat.Close()
                            With New frmGasLat
                                .set_is_a_Tactic(New_Tactic_id)
                                .iniID(0, DORVANEXMap)
                                .Show()
                            End With
                        End If
                    ElseIf Model = "JPCST" Then  ' Declare the OUTLET_ID 


                        If IsLoaded(frmRO_JP_Planner) Then frmRO_JP_Planner.Close()
                        With New frmRO_JP_Planner
                            .set_is_a_Tactic(New_Tactic_id)
                            ' Unlike the gas forms, this one is initialised with only the id and
                            ' gets no map reference.
                            .iniID(0)
                            .Show()
                        End With

                    ElseIf Model = "HOCST" Then
                        Dim iRet2 As MsgBoxResult = MsgBox("Not yet")

                    ElseIf Model = "CLSUPER" Then
                        Dim iRet2 As MsgBoxResult = MsgBox("Not yet")
                    End If
                ElseIf _AppID = Utilities.AppID.Analyzer Or _AppID = Utilities.AppID.Survey Then


                    Dim NEW_BR_NAME As String = ""
                    Dim NEW_NAME As String = ""


                    ' This stays 0 unless the outlet form reports a saved id, and 0 is treated as
                    ' "not saved".
                    Dim OutletNew_Id As Integer

                    If Model = "LAGAS" Then
                        Dim FrmOUTL As New frmLAGAS_2Tabs

                        FrmOUTL.INI(True, CSng(lat), CSng(lng))
                        FrmOUTL.iniID(0, DORVANEXMap)
                        FrmOUTL.ShowDialog()
                        ' getNew_OUTL_ID returns the new id and fills the brand name and outlet
                        ' name through its ByRef arguments. The marker, tooltip and lists below
                        ' depend on these.
                        OutletNew_Id = FrmOUTL.getNew_OUTL_ID(NEW_BR_NAME, NEW_NAME)

                        If OutletNew_Id = 0 Then
                            Dim iRet2 As MsgBoxResult = MsgBox("No guardo")
                            TSB_NewOutlet.Checked = False
                            isCreateNewOutlet = False
                            Exit Sub
                        End If
                    ElseIf Model = "NAGAS" Then
                        ' This form is modeless and handles the map itself, so the method clears
                        ' the mode and returns before any marker is built here.
                        Dim frmO As New frmOnePAGERNorth
                        frmO.INI_(True, lat, lng, DORVANEXMap)
                        frmO.Show()
                        TSB_NewOutlet.Checked = False
                        isCreateNewOutlet = False
                        Exit Sub

                    ElseIf Model = "JPCST" Then
                        If version_RO_FORM = 0 Then
                            Dim FrmSurv As New frmJP_Analyzer
                            FrmSurv.iniID(0, DORVANEXMap)
                            ' The call order matches the existing comment: iniID first, then INI.
                            ' The survey branch below uses the opposite order.
                            FrmSurv.INI(True, CSng(lat), CSng(lng))    ' If you change for iniIDpara the New_Tactic_id is not sent
                            FrmSurv.ShowDialog()
                            OutletNew_Id = FrmSurv.getNew_OUTL_ID(NEW_BR_NAME, NEW_NAME)
                        Else
                            Dim FrmSurv As New frmJP_Survey

                            FrmSurv.INI(True, CSng(lat), CSng(lng))    '  '  If you change for iniIDpara the New_Tactic_id is not se
                            FrmSurv.iniID(0, DORVANEXMap)
                            FrmSurv.ShowDialog()
                            OutletNew_Id = FrmSurv.getNew_OUTL_ID(NEW_BR_NAME, NEW_NAME)
                        End If
                        ' When JPCST saves nothing, the method returns before the reset at the
                        ' end, so the toolbar button and create mode stay on.
                        If OutletNew_Id = 0 Then
                            Dim iRet2 As MsgBoxResult = MsgBox("didn`t save")
                            Exit Sub
                        End If
                    End If

                    ' The logo file is named after the brand. If it is missing, JPCST falls back
                    ' to one default image and every other model to a white flag.
                    Dim output As String = Logos_Dir & NEW_BR_NAME & ".png"

                    If File.Exists(output) = False Then
                        If Model = "JPCST" Then
                            output = Logos_Dir & "CVS.png"
                        Else
                            output = Logos_Dir & "WHITE FLAG.png"
                        End If
                    End If

                    Dim thumbNail As Bitmap = TryCast(Image.FromFile(output), Bitmap)
                    Dim marker As New MYBCG.NET.GMapMarkerImage(New PointLatLng(lat, lng), thumbNail, False)

                    Outlet_Overlay.Markers.Add(marker)

                    Dim mark As GMapMarker = Outlet_Overlay.Markers.Item(Outlet_Overlay.Markers.Count - 1)
                    ' The outlet tag uses the outlet id and the overlay index, for example
                    ' "OUTLET|315|27".
                    mark.Tag = "OUTLET" & "|" & (OutletNew_Id).ToString & "|" & (Outlet_Overlay.Markers.Count - 1).ToString
                    mark.ToolTip = New GMapRoundedToolTip(marker)
                    mark.ToolTipMode = MarkerTooltipMode.OnMouseOver
                    mark.ToolTipText = NEW_NAME & vbNewLine & (OutletNew_Id).ToString

                    mark.Size = New Size(20, 20)
                    mark.IsVisible = True

                    ' The square theme marker is added at the same position as the outlet marker,
                    ' labelled with the new id and name.
                    Outlet_Square_Theme(New PointLatLng(lat, lng), "", Color.Red, (OutletNew_Id).ToString, NEW_NAME, 23, 0)


                    ' The autocomplete table gets an "id / name" entry with the brand. dt_OUTL
                    ' gets a full row so the outlet combo can be rebuilt without re-querying.
                    Dim newR As DataRow = tbAutoComplete.NewRow
                    newR(0) = (OutletNew_Id.ToString & " / " & NEW_NAME).ToString
                    newR(1) = (NEW_BR_NAME).ToString
                    tbAutoComplete.Rows.Add(newR)
                    Dim nRow As DataRow = dt_OUTL.NewRow()
                    nRow("outl_id") = OutletNew_Id
                    ' The brand column depends on the active product. Product 3 writes p3_br_name.
                    nRow("p" & Active_Product & "_br_name") = NEW_BR_NAME
                    nRow("laty_num") = lat
                    nRow("lonx_num") = lng
                    nRow("outl_name") = NEW_NAME
                    nRow("Name") = OutletNew_Id.ToString & "/ " & NEW_NAME
                    dt_OUTL.Rows.Add(nRow)

                    ' After the combo is refilled from dt_OUTL, its last item is selected, and the
                    ' new row was appended last.
                    FillStripComboBox(cboOutlets, dt_OUTL, False, "")
                    cboOutlets.SelectedIndex = cboOutlets.Items.Count - 1
                End If
                TSB_NewOutlet.Checked = False
                isCreateNewOutlet = False
            ElseIf TSB_LOCATION_INFO.Checked = True Then
                ' Location info opens as an owned, modeless window, so several can stay open.
                Dim F = New frm_OSM_Map_info
                With F
                    .iniID(lat, lng)
                    .StartPosition = FormStartPosition.CenterParent
                    .Show(Me)
                End With
            ElseIf isDisplay_POI = True Then

                Dim response As DataTable = Nothing
                Dim keyWord As String = ""
                Dim type As String = ""
                If Model = "JPCST" Then
                    ' Each model or market has its own pipe-separated keyword list. Only the
                    ' Africa2017 market searches by place type, with an empty keyword list.
                    keyWord = "CONVENIENCE+STORE|SEICOMART|7-11|LAWSON|FAMILY MART"
                Else

                    If Market_Name = "COLOMBIA" Then
                        keyWord = "GASOLINA|GASOLINE|PUMA|BRIO|ESSO|TEXACO|BIOMAX|TERPEL"
                    ElseIf Market_Name Like "*LIMA*" Or Market_Name Like "*PERU*" Then
                        keyWord = "GASOLINA|GASOLINE|PUMA|REPSOL|PETROPERU|PETROAMERICA|PRIMAX|PECSA|GRIFO|"
                    ElseIf Market_Name = "Africa2017" Then
                        keyWord = ""
                        type = "gas_station"
                    Else
                        keyWord = "GASOLINA|GASOLINE|PUMA|REPSOL|BP|SHELL|PRIMAX|PECSA|"
                    End If
                End If
                ' The search is centred on the map's current position, not on the clicked point.
                ' The last argument is passed as True to both finder calls.
                response = POI_FINDER.GetPOIgoogle(keyWord, type, DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, True)

                If response.Rows.Count > 0 Then
                    For Each row As DataRow In response.Rows
                        ' Each result loads the needle image again, so every marker has its own
                        ' bitmap.
                        Dim thumbNailNew As Bitmap = TryCast(Image.FromFile(Logos_Dir & "needle.png"), Bitmap)
                        Dim markerNew As New MYBCG.NET.GMapMarkerImage(New PointLatLng(row("lat"), row("lng")), thumbNailNew, True)
                        markerNew.ToolTipText = row("name")
                        objectsPoi.Markers.Add(markerNew)
                    Next
                End If

                'new implmentation
                Dim response2 As DataTable = Nothing
                Dim keyWord2 As String = ""
                Dim type2 As String = ""
                If Market_Name = "COLOMBIA" Then
                    keyWord2 = "GASOLINA|GASOLINE|PUMA|BRIO|ESSO|TEXACO|BIOMAX|TERPEL|ZEUSS|PETROMIL|PRIMAX"
                ElseIf Market_Name Like "*LIMA*" Or Market_Name Like "*PERU*" Then
                    keyWord2 = "GASOLINA|GASOLINE|PUMA|REPSOL|PETROPERU|PETROAMERICA|PRIMAX|PECSA|GRIFO"
                ElseIf Market_Name = "Africa2017" Then
                    keyWord2 = ""
                    type2 = "petrol-station"
                Else
                    keyWord2 = ""
                    type2 = "petrol-station"
                End If
                ' The second search uses the blue needle, and it also stores each result row in
                ' OUTL_POI.
                response2 = POI_FINDER.GetPOIhere(keyWord2, type2, DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, True)
                If response2.Rows.Count > 0 Then
                    For Each row2 As DataRow In response2.Rows
                        Dim thumbNailNew2 As Bitmap = TryCast(Image.FromFile(Logos_Dir & "needleBlue.png"), Bitmap)
                        Dim gmapMarkerImage2 As GMapMarker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(CDbl(row2("lat")), CDbl(row2("lng"))), thumbNailNew2, True)
                        gmapMarkerImage2.ToolTipText = row2("name")
                        objectsPoi.Markers.Add(gmapMarkerImage2)

                        Dim ID As Integer = 0
                        ' The id is recomputed for every result. An empty table gives 1, otherwise
                        ' it is the max OUTL_ID plus one. Since each insert writes OUTL_ID equal
                        ' to ID, successive rows get 1, 2, 3 on an empty table.
                        If BD.QueryView("Select Count(*) From OUTL_POI").Rows(0).Item(0) = 0 Then
                            ID += 1
                        Else
                            ID = BD.QueryView("Select Max(OUTL_ID) From OUTL_POI;").Rows(0).Item(0) + 1
                        End If
                        ' Quotes and backslashes are stripped from the name and vicinity before
                        ' they are placed in the SQL text. Coordinates are inserted as the row
                        ' holds them.
                        Dim query As String = "replace into OUTL_POI(ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM,SUBURB) " & " values (" & ID & "," & ID & ",'" & row2("name").Replace("'", "").Replace("\", "") & "'," & row2("lat") & "," & row2("lng") & ",'" & row2("vicinity").Replace("'", "").Replace("\", "") & "');"
                        BD.QueryInsert(query)
                    Next
                End If
            ElseIf isMoveOutl = True Then
                ' These locals hide the lat and lng fields inside this branch. They hold the same
                ' click coordinates, and the fields keep their values.
                Dim lat As New Double
                Dim lng As New Double
                lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
                lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng
                ' Outlet_ToMove and currentOutlet are set when an outlet is picked for moving.
                ' Without a picked outlet, only the cleanup below runs.
                If Outlet_ToMove <> "" Then
                    currentOutlet.Position = New PointLatLng(Double.Parse(lat), Double.Parse(lng))
                    If Ckbx_OUTL_SQUARES.Checked And objectsSquare.Markers.Count > 0 Then
                        ' OUTL_POS is the moved outlet's index in the square overlay, so its
                        ' square follows the outlet marker.
                        Dim marker As GMapMarker = objectsSquare.Markers.Item(OUTL_POS)
                        marker.Position = New PointLatLng(Double.Parse(lat), Double.Parse(lng))
                    End If
                    ' The row is flagged Moved=1 and stamped with last_modified. The coordinates
                    ' are written in invariant culture so decimals always use a dot.
                    BD.QueryUpdate("Update OUTL set  Moved=1, last_modified='" & Utilities.AssembleDateTime(Now()) & "', LONX_NUM=" & currentOutlet.Position.Lng.ToString(CultureInfo.InvariantCulture) & ", LATY_NUM=" & currentOutlet.Position.Lat.ToString(CultureInfo.InvariantCulture) & " Where OUTL_ID=" & Outlet_ToMove.ToString & ";")
                    currentOutlet = Nothing
                    isMoveOutl = False
                    Outlet_ToMove = ""
                    cboLogoAction.SelectedIndex = 0
                End If
                ' The selection state is reset to -1 whether or not an outlet was moved, which
                ' ends move mode cleanly.
                Outlet_Clicked = -1
                OUTL_POS = -1
                TS_LBL_STATUS.Visible = False
                ' Pending UI messages are processed before the refresh, so the hidden status label
                ' is repainted first.
                Application.DoEvents()
                DORVANEXMap.Refresh()
            ElseIf isMoveTraff = True Then
                ' Both the traffic id and the picked marker are needed. A right click before
                ' picking does nothing.
                If Traffic_ToMove <> "" And currentTraffic IsNot Nothing Then

                    currentTraffic.Position = New PointLatLng(Double.Parse(lat), Double.Parse(lng))

                    Dim query As String = "Update FLUJOS set LongX=" & currentTraffic.Position.Lng.ToString(CultureInfo.InvariantCulture) & ", LatiY=" & currentTraffic.Position.Lat.ToString(CultureInfo.InvariantCulture) & " Where ID=" & Traffic_ToMove.ToString & ";"

                    currentTraffic = Nothing
                    BD.QueryUpdate(query)

                    Traffic_ToMove = ""
                    ' For one user value, move mode stays on so several traffic points can be
                    ' moved in a row. For any other value it turns off after one move.
                    If Not ApplicationEmpresaUser = "DORVANEX" Then
                        isMoveTraff = False
                        ckbxMoveTraffic.Checked = False
                    End If

                End If
            ElseIf isMoveDemo = True Then
                If Demographic_ToMove <> "" And currentDemographic IsNot Nothing Then

                    currentDemographic.Position = New PointLatLng(Double.Parse(lat), Double.Parse(lng))
                    ' DMD_ID is compared as a quoted string here, unlike the numeric ids used in
                    ' the outlet and traffic updates.
                    Dim query As String = "Update D set LONX_NUM=" & currentDemographic.Position.Lng.ToString(CultureInfo.InvariantCulture) & ", LATY_NUM=" & currentDemographic.Position.Lat.ToString(CultureInfo.InvariantCulture) & " Where DMD_ID='" & Demographic_ToMove.ToString & "';"
                    currentDemographic = Nothing
                    BD.QueryUpdate(query)
                    isMoveDemo = False
                    ckbxMoveDemographic.Checked = False
                    Demographic_ToMove = ""
                    DORVANEXMap.Refresh()
                End If
            End If
        ElseIf e.Button = MouseButtons.Middle Then


        End If
        ' The map is refreshed after every click, including middle clicks and ignored modes.
        DORVANEXMap.Refresh()
    End Sub


    Private Sub DORVANEXMap_OnMarkerEnter(ByVal item As GMapMarker) Handles DORVANEXMap.OnMarkerEnter
        ' Rectangle markers and untagged markers are skipped, so only tagged image markers reach
        ' the polygon check.
        If TypeOf item Is BGGmapMarkerRect Then Exit Sub

        If item.Tag Is Nothing Then Exit Sub
        If Draw_Poly_Flag = True Then
            If polygons.Markers.Contains(item) Then

                ' While a polygon is being drawn, the hovered vertex marker becomes currentMarker.
                ' The cast relies on the polygons overlay holding image markers.
                currentMarker = CType(item, MYBCG.NET.GMapMarkerImage)
            End If
        End If

    End Sub


    Private Sub Preferences_Settings_Click(sender As Object, e As EventArgs)
        ' The language is saved before the dialog so a change can be detected afterwards.
        Dim O As String = Language
        Dim FrmSettings As New FrmSettings
        FrmSettings.INI_(TS_LBL_LANGUAGE)

        FrmSettings.ShowDialog()
        If O <> Language Then
            ' The language value is used as a column name. The translations table is reloaded and
            ' the form controls are translated again only when the value actually changed.
            tbTranslation = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & Language & " is not null  and " & Language & " not like '';")
            Translate_Form_Controls()

            ' The lookup combo source is rebuilt with the translated name, falling back to
            ' CODE_NAME when the translation is empty.
            tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        End If
    End Sub

    Private Sub LocalonlineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LocalonlineToolStripMenuItem.Click
        ' Each click creates a new sync object and runs one local-to-online pass.
        Dim sync As New clsSync()
        sync.localToOnline()

    End Sub

    Private Sub WebToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WebToolStripMenuItem.Click
        Dim sync As New clsSync()
        ' This is the reverse direction, online to local, again with a new sync object each time.
        sync.OnlineToLocal()
    End Sub


    Private Sub cboAction_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' The text is read from cboLogoAction, not from sender, so Action_String follows that
        ' combo whichever control raised the event.
        Action_String = cboLogoAction.Text
    End Sub

End Class
