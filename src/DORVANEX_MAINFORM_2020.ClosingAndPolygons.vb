Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' There are two exit paths. A market switch records the logout and saves preferences without
    ''' asking, then returns with e.Cancel untouched. A normal close asks first, and also stores map
    ''' and UI settings before the start form is closed.
    ''' </summary>
    Private Sub Frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' During a market switch, map position, language and colour are not written to
        ' My.Settings. Only the logout time and user preferences are saved.
        If swtiching_markets Then
            INI1()
            If LoggedId > 0 Then
                ' Stamps the exit time on the LOGGED row of this session. The update runs only
                ' when a session id was recorded, i.e. LoggedId > 0.
                QueryUpdate("Update DORVANEX_USERS.LOGGED set fechaSalida='" & AssembleDateTime(Now) & "' where id=" & LoggedId)
            End If
            Dim clsUsers As New ctlUsers
            clsUsers.savePreferencies(ApplicationUserID)
            Exit Sub
        End If

        ' OrElse evaluates the dialog first, so it is always shown. If the answer is No, the close
        ' still goes ahead when versionUnregister is True and app_for_JPsurvey is False.
        If MessageBox.Show("Are you sure you want to close " & Market_Name & " and exit the application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes OrElse (versionUnregister AndAlso Not app_for_JPsurvey) Then
            INI1()

            If LoggedId > 0 Then
                QueryUpdate("update DORVANEX_USERS.LOGGED set fechaSalida='" & AssembleDateTime(Now) & "' where id=" & LoggedId)
            End If

            ' Centre, zoom and map-type index are stored so the next session can reopen at the
            ' same view.
            My.Settings.Last_Lat = DORVANEXMap.Position.Lat
            My.Settings.Last_Lon = DORVANEXMap.Position.Lng
            My.Settings.Last_Session_Zoom = DORVANEXMap.Zoom
            My.Settings.Last_Session_Maptype = cboMapType.SelectedIndex
            ' Turns the displayed language name into the stored setting name. Any unrecognised
            ' label text is stored as English.
            Select Case TS_LBL_LANGUAGE.Text
                Case "English"
                    My.Settings.Setting_Language = "English"
                Case "Español"
                    My.Settings.Setting_Language = "Spanish"
                Case "日本"
                    My.Settings.Setting_Language = "Japanese"
                Case Else
                    My.Settings.Setting_Language = "English"
            End Select
            ' Colour themes are stored as 1, 2 or 3. If none of the three buttons is checked, the
            ' previously saved value is kept.
            If TS_btn_Black.Checked Then
                My.Settings.DORVANEX_APP_COLOR = 1
            ElseIf TS_btn_Blue.Checked Then
                My.Settings.DORVANEX_APP_COLOR = 2
            ElseIf TS_btn_Silver.Checked Then
                My.Settings.DORVANEX_APP_COLOR = 3
            End If

            ' Save runs once, after every setting above is assigned, so they are written together.
            My.Settings.Save()

            Dim clsUsers As New ctlUsers
            clsUsers.savePreferencies(ApplicationUserID)
            e.Cancel = False
            ' The start form is closed as well, after this form's close has been allowed.
            FrmStart.Close()
        Else
            ' Cancelling keeps the main form open, and nothing is saved or logged.
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub Close_DORVANEX_APP()
    End Sub

    Private Sub TS_Boundary_btn_Click(sender As Object, e As EventArgs)

        ' Builds a polygon on the polygons overlay from the points held in pointsBoundary.
        Dim MyMapPolygon As GMap.NET.WindowsForms.GMapPolygon = New GMap.NET.WindowsForms.GMapPolygon(pointsBoundary, "polygon")
        With MyMapPolygon
            .Fill = New SolidBrush(Color.FromArgb(40, Color.Blue))
            .Name = "Boundary"
            ' The "Boundary" tag is what MainMap_OnPolygonEnter later shows as this polygon's
            ' note.
            .Tag = "Boundary"
            .Stroke = New Pen(Color.Black, 10)
            .IsHitTestVisible = True

        End With
        polygons.Polygons.Add(MyMapPolygon)
        DORVANEXMap.Refresh()

    End Sub

    Private Sub TS_BTN_CREATE_BUFFER_Click(sender As Object, e As EventArgs)

        Dim Create_Frm As New Frm_Create_HiWay_Boundary
        With Create_Frm
            .ini_(DORVANEXMap)
            .Show()
            ' TopMost is set after Show, so the form stays above the main window while it is used.
            .TopMost = True
        End With

    End Sub


    Private Sub TS_BTN_HIWAY_RPT1_Click(sender As Object, e As EventArgs)

        Dim frmNew As New frmHighway
        Dim dt As DataTable = queryDataTable("Select * From HIGHWAY_OUTL")
        ' Dim MainHighway(2) makes a three-element array, indices 0 to 2, all zero. It goes to
        ' frmHighway as is.
        Dim MainHighway(2) As Integer
        With frmNew
            .ini_(MainHighway, 1)
            .Show()
        End With

    End Sub

    Private Sub Ckbx_Draw_Polygon_CheckedChanged(sender As Object, e As EventArgs)
        ' Checking the box turns on drawing and clears Edit_Polygon. Unchecking stops drawing, and
        ' in both cases the save button follows the box.
        If ckbx_Draw_Polygon.Checked Then
            Edit_Polygon = False
            ' While Draw_Poly_Flag is set, MainMap_OnPolygonEnter ignores hovering.
            Draw_Poly_Flag = True
            But_Save_Poly.Visible = True
        Else
            Draw_Poly_Flag = False
            But_Save_Poly.Visible = False
        End If
    End Sub

    Private Sub Btn_Save_Poly_Click(sender As Object, e As EventArgs) Handles But_Save_Poly.Click

        Dim frmNewoutlet As New frmPolygonosSave
        With frmNewoutlet
            ' The save form receives a SQL fragment that starts at FROM, plus the map and this
            ' form.
            .ini_(" From OUTL order by OUTL.OUTL_ID", DORVANEXMap, Me)
            .ShowDialog()
        End With
    End Sub

    Private Sub MainMap_OnPolygonLeave(item As GMap.NET.WindowsForms.GMapPolygon) Handles DORVANEXMap.OnPolygonLeave
        ' Clears everything the hover handler set. The empty status text also fires
        ' TS_LBL_STATUS_TextChanged, which resets Polygon_Enter_id. Clearing objectsMark also
        ' removes the click markers added in DORVANEXMap_OnPolygonClick.
        currentPolygon = Nothing
        TS_LBL_STATUS.Text = ""
        TS_LBL_STATUS.Visible = False
        objectsMark.Markers.Clear()
    End Sub

    Private Sub MainMap_OnPolygonEnter(item As GMap.NET.WindowsForms.GMapPolygon) Handles DORVANEXMap.OnPolygonEnter

        ' While either Edit_Poly_Flag or Draw_Poly_Flag is set, hovering over a polygon changes
        ' nothing.
        If Edit_Poly_Flag Or Draw_Poly_Flag Then Exit Sub
        Try
            currentPolygon = item

            Polygon_Enter_id = ""
            ' Alpha 5 makes the outline almost transparent in Poly_Color while the pointer is
            ' inside.
            item.Stroke.Color = Color.FromArgb(5, Poly_Color)
            TS_LBL_STATUS.Visible = True
            TS_LBL_STATUS.ToolTipText = ""
            Dim Note As String = ""
            If item.Tag Is Nothing Then
            Else
                ' The tag is flattened to a single line so it fits the status label and the map
                ' label.
                Note = Convert.ToString(Class1.NZ(item.Tag, "").ToString().Replace(vbCrLf, " "))

            End If
            ' With name "12" and tag "North", this gives "12 - North".
            Dim content As String = item.Name & " - " & Note

            Polygon_Enter_id = item.Name

            TS_LBL_STATUS.Text = content
            ' A text label at the polygon's middle point is added only when the polygon has a
            ' note.
            If Note = "" Then
            Else
                objectsMark.Markers.Add(TextIcon(DORVANEXMap, CalculateMiddlePoint(item.Points), content))
            End If

            ' Every hover replaces the clipboard with the polygon's name.
            Clipboard.Clear()
            Clipboard.SetText(Polygon_Enter_id)
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Left empty, the Catch swallows any exception, keeping whatever the steps before it had
    ''' already set.
    ''' </summary>
    Private Sub DORVANEXMap_OnPolygonClick(item As GMap.NET.WindowsForms.GMapPolygon, e As MouseEventArgs) Handles DORVANEXMap.OnPolygonClick
        ' The click does nothing while a new-outlet or new-demographics mode is on, so those modes
        ' get the click instead.
        If TSB_NewOutlet.Checked Or tchNewDemographics.Checked Then Exit Sub

        ' Converts the click's pixel position to map coordinates, stored in the form-level lat and
        ' lng.
        lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
        lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng
        ' The marker image file is read from Logos_Dir again on every click.
        Dim outerbmp As Bitmap = TryCast(Drawing.Image.FromFile(Logos_Dir & "MARKERTRANSPARENTE.png"), Bitmap)
        Dim markerOuterRed As GMap.NET.WindowsForms.GMapMarker = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(lat, lng), outerbmp, False)
        objectsMark.Markers.Add(markerOuterRed)


        ' The unqualified Tag assigned here is a member of this form, not item.Tag. It holds the
        ' flattened note used for the tooltip and the status text.
        If Nothing Is item.Tag Then
            Tag = ""
        Else
            Tag = Convert.ToString(Class1.NZ(item.Tag, "").ToString().Replace(vbCrLf, " "))
        End If

        With markerOuterRed
            .ToolTipText = item.Name & " - " & Tag
            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(markerOuterRed)
        End With

        ' The clicked polygon gets an opaque blue outline, unlike the faint outline set on hover.
        item.Stroke.Color = Color.Blue
        ' The tooltip shows all the time, not just on hover.
        markerOuterRed.ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.Always

        Dim Content As String = item.Name & " - " & Tag
        Polygon_Enter_id = item.Name

        TS_LBL_STATUS.Text = Content

        DORVANEXMap.Refresh()
    End Sub

    Private Sub blinkTimer_Tick(sender As Object, e As EventArgs)

        ' Each tick swaps every BGGmapMarkerRect in objects between red and blue, so they blink. A
        ' marker in any other colour turns red on its first tick.
        For Each Mark As GMap.NET.WindowsForms.GMapMarker In objects.Markers
            If TypeOf Mark Is BGGmapMarkerRect Then
                Dim Pointer As BGGmapMarkerRect = TryCast(Mark, BGGmapMarkerRect)
                With Pointer
                    If Pointer.Pen.Color = Color.Red Then
                        Pointer.Pen.Color = Color.Blue
                    Else
                        Pointer.Pen.Color = Color.Red
                    End If


                End With
            End If
        Next

        DORVANEXMap.Refresh()

    End Sub

    Private Sub RelocateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelocateToolStripMenuItem.Click
        ' DoEvents lets the status label repaint before the move mode starts.
        TS_LBL_STATUS.Text = "Relocating " & Outlet_Clicked
        TS_LBL_STATUS.Visible = True
        Application.DoEvents()
        ' Sets isMoveOutl and Outlet_ToMove for the next map action to use.
        isMoveOutl = True

        Outlet_ToMove = Outlet_Clicked
        ' The marker at OUTL_POS must be a GMapMarkerImage, or CType throws.
        currentOutlet = CType(Outlet_Overlay.Markers(OUTL_POS), MYBCG.NET.GMapMarkerImage)


    End Sub

    Private Sub SearchAddressFromLatLonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchAddressFromLatLonToolStripMenuItem.Click

        ' Reverse-geocodes every outlet in id order through the Google provider, one request per
        ' row.
        Dim dt As DataTable = QueryView("select outl_id, laty_num, lonx_num from OUTL  " &
                                        " order by outl_id")

        For I As Integer = 0 To dt.Rows.Count - 1

            ' The title shows progress from zero, e.g. "0 of 250" on the first row.
            Me.Text = I & " of " & dt.Rows.Count
            Dim placemarks As List(Of GMap.NET.Placemark) = Nothing
            Dim statusCode As GMap.NET.GeoCoderStatusCode = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPlacemarks(New GMap.NET.PointLatLng(dt.Rows(I).Item("laty_num"), dt.Rows(I).Item("lonx_num")), placemarks)
            If statusCode = GMap.NET.GeoCoderStatusCode.OK AndAlso placemarks IsNot Nothing Then

                Dim Cont As Integer = 0
                For Each placemark In placemarks
                    If Not String.IsNullOrEmpty(placemark.Address) Then
                        ' Cont makes sure only the first non-empty address is stored. Single
                        ' quotes are stripped so the text fits inside the SQL literal.
                        If Cont = 0 Then
                            QueryUpdate("update OUTL set address1='" & Convert.ToString(placemark.Address).Replace("'", "") & "' where outl_id=" & dt.Rows(I).Item("outl_id"))
                        End If
                        Cont += 1
                    End If
                Next
            End If
        Next

        MsgBox("Finished...")


    End Sub

    Private Sub Lbl_Filter_Click(sender As Object, e As EventArgs)

        Try
            ' The "FILTER" placeholder text and an empty box are both ignored.
            If txt_Outl_Filter.Text <> "" And txt_Outl_Filter.Text.ToUpper <> "FILTER" Then

                ' The filter text is used as the whole WHERE clause, so it must be a SQL condition
                ' such as "OUTL.OUTL_ID > 100". Name is "id / name", or just the id when the name
                ' is null.
                Dim dt As DataTable = QueryView("Select OUTL.OUTL_ID, cast( concat(OUTL.OUTL_ID, " &
                                                " if(OUTL.OUTL_NAME is null, '', concat(' / ' ,OUTL.OUTL_NAME))) as char) as Name" &
                                                " from OUTL" &
                                                " left JOIN VVSR_TAC on VVSR_TAC.tactic_id=0 and VVSR_TAC.outl_id=OUTL.outl_id and VVSR_TAC.ref_prod=1 " &
                                                "Where " & txt_Outl_Filter.Text & " Order by OUTL.OUTL_ID")

                FillStripComboBox(cboOutlets, dt, False, "")
                cboOutlets.SelectedIndex = 0
            End If
        Catch ex As Exception
            ' Errors from the query or from filling the combo are shown in a message box.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub TS_btn_ToExcel_Click(sender As Object, e As EventArgs)

        ' And binds tighter than Or, so this reads as (Model = "JPCST" And company TALDEFEN) Or
        ' company DORVANEX. A DORVANEX user passes whatever the model.
        If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Or ApplicationEmpresaUser.ToUpper = "DORVANEX" Then
            If Do_U_Have_permission(My.Settings.SettingPermissFolder) Then

                Dim dT As DataSet = QueryViewDataSet("Select * From OUTL")
                ' The file name is Data_<market>_<yyyy-MM-dd>.xls in the permission folder. The
                ' message rebuilds the same name.
                FastExportingMethod.ExportToExcel(dT, My.Settings.SettingPermissFolder & "Data_" & Market_Name & "_" & DateTime.Now.ToString("yyyy-MM-dd") & ".xls")
                MsgBox("Finished - " & My.Settings.SettingPermissFolder & "Data_" & Market_Name & "_" & DateTime.Now.ToString("yyyy-MM-dd") & ".xls")

            End If
        End If
    End Sub

    Private Sub TSBtn_OfflineMapping_Click(sender As Object, e As EventArgs)

        Dim frmNewOM As New OfflineMapping
        frmNewOM.INI(DORVANEXMap)
        frmNewOM.Show(Me)


    End Sub

    Private Sub TSBtn_Exec_SUM_Click(sender As Object, e As EventArgs)

        Dim frmNEW As New FrmExecSummary
        frmNEW.Show()

    End Sub

    Private Sub SyncLocal_Click(sender As Object, e As EventArgs)
        Dim clsS As New clsSync
        ' Copies data from online to local.
        clsS.OnlineToLocal()

    End Sub

    Private Sub SynctoWeb_Click(sender As Object, e As EventArgs)
        Dim clsS As New clsSync
        ' Copies data from local to online.
        clsS.localToOnline()

    End Sub

    Private Sub Blick_Timer()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick adds a 2-pixel black outline to every GMapMarkerImage outlet that has none,
        ' and disposes and removes it where it exists, so outlets blink.
        For Each Mark As GMap.NET.WindowsForms.GMapMarker In Outlet_Overlay.Markers
            If TypeOf Mark Is MYBCG.NET.GMapMarkerImage Then
                Dim Pointer As MYBCG.NET.GMapMarkerImage = TryCast(Mark, MYBCG.NET.GMapMarkerImage)
                If Pointer.OutPen Is Nothing Then
                    Pointer.OutPen = New Pen(Brushes.Black, 2)
                Else
                    Pointer.OutPen.Dispose()
                    Pointer.OutPen = Nothing
                End If

            End If
        Next

        DORVANEXMap.Refresh()
    End Sub

    Private Sub TSB_LOCATION_INFO_CheckedChanged(sender As Object, e As EventArgs)
        ' Location info and new-outlet mode exclude each other. POI search is switched off too,
        ' but only for the DORVANEX company user.
        If TSB_LOCATION_INFO.Checked Then
            TSB_NewOutlet.Checked = False
            If ApplicationEmpresaUser = "DORVANEX" Then
                TSB_GETPOI.Checked = False
            End If

        End If
    End Sub

    Private Sub TS_BTN_Loasd_Mkt_Dem_Areas_Click(sender As Object, e As EventArgs)

        Me.Cursor = Cursors.WaitCursor
        ' Old demographic polygons are cleared before the areas around NewCenter are drawn again.
        Demographics_Overlay_areas.Polygons.Clear()

        ' The income legend form is opened only if no instance is already open.
        If FormIsOpen(Application.OpenForms, GetType(frmThematicIncome)) Then
        Else
            Dim frmNew As New frmThematicIncome
            frmNew.Show(Me)
        End If

        Display_DEMOG_AREAS(NewCenter, DORVANEXMap, TS_ProgressBar1)
        Me.Cursor = Cursors.Default


    End Sub
    ''' <summary>
    ''' Checks Application.OpenForms directly rather than the collection argument. The type must
    ''' match exactly, so a subclass of formType does not count.
    ''' </summary>
    Public Shared Function FormIsOpen(ByVal application__1 As FormCollection, ByVal formType As Type) As Boolean

        Return (From f As Form In Application.OpenForms Where f.GetType Is formType).Any

    End Function

    Private Sub TS_btn_DrawDemog_for_blue_square_Click(sender As Object, e As EventArgs)

        Me.Cursor = Cursors.WaitCursor
        Demographics_Overlay_areas.Polygons.Clear()

        If FormIsOpen(Application.OpenForms, GetType(frmThematicIncome)) Then
        Else
            Dim frmNew As New frmThematicIncome
            frmNew.Show(Me)
        End If
        ' Same flow as TS_BTN_Loasd_Mkt_Dem_Areas_Click, but uses the blue-square drawing routine.
        Display_DEMOG_AREAS_4_BlueSquare(NewCenter, DORVANEXMap, TS_ProgressBar1)
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub TS_DD_AreasPoly_display_Click(sender As Object, e As EventArgs)

        Dim FRMT As New FRM_AREAS_POLYGONS_NEW
        With FRMT
            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With
    End Sub

    Private Sub TS_CKBX_Traffic_Visualize_CheckedChanged(sender As Object, e As EventArgs)
        If TS_CKBX_Traffic_Visualize.Checked Then
            Dim Route_Visualize As New Traffic_Poly_Functions
            Route_Visualize.DrawPolyline2(DORVANEXMap)
        Else
            ' Unchecking clears every route on routesOverlay, not only the traffic lines.
            routesOverlay.Routes.Clear()
        End If

    End Sub

    Private Sub TS_btn_Traf_Them_Create_Click(sender As Object, e As EventArgs)

        Dim Traf_Created As New Frm_Traaffic_Theme
        With Traf_Created
            .INI(DORVANEXMap)
            .Show()
        End With

    End Sub

    Private Sub TSB_DISTANCE_CheckedChanged(sender As Object, e As EventArgs)
        ' isDistcalc follows the button, and the status label is visible only while distance mode
        ' is on.
        isDistcalc = TSB_DISTANCE.Checked
        Select Case TSB_DISTANCE.Checked
            Case False
                TS_LBL_STATUS.Visible = False
            Case True
                TS_LBL_STATUS.Visible = True
        End Select
        ' Turning distance mode on switches off location info and new-outlet mode, plus POI search
        ' for the DORVANEX company user.
        If TSB_DISTANCE.Checked Then
            If ApplicationEmpresaUser = "DORVANEX" Then
                TSB_GETPOI.Checked = False
            End If
            TSB_LOCATION_INFO.Checked = False
            TSB_NewOutlet.Checked = False
        End If

    End Sub

    Private Sub FindAddressTSButton_Click(sender As Object, e As EventArgs)
        Try

            ' An existing instance that can take focus is shown again instead of a new one.
            If Not frmFindAddress1.CanFocus Then
                frmFindAddress1 = New frmFindAddress
                frmFindAddress1.ini_(DORVANEXMap)
                frmFindAddress1.Show(Me)
            Else
                frmFindAddress1.Show(Me)
                Exit Sub
            End If
        Catch ex As Exception
            ' If frmFindAddress1 is Nothing, reading CanFocus throws, and a fresh instance is
            ' built here the same way.
            frmFindAddress1 = New frmFindAddress
            frmFindAddress1.ini_(DORVANEXMap)
            frmFindAddress1.Show(Me)
        End Try
    End Sub


    Private Sub IsochroneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IsochroneToolStripMenuItem.Click

        Try
            ' Rows(0) throws when Outlet_Clicked has no OUTL row. The Catch then shows the message
            ' and nothing is drawn.
            Dim Lat As Double = QueryView("Select LATY_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0)
            Dim Lon As Double = QueryView("Select LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0)

            ' The radius is in metres. KM settings multiply by 1000, any other unit is taken as
            ' miles, e.g. 5 miles gives 5 × 1.609344 × 1000 = 8046.72 m.
            Dim MyisoLine As New GMap.NET.WindowsForms.GMapPolygon(Generate_Isocrone(Lat, Lon, If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance * 1000, (My.Settings.TA_Distance * 1.609344) * 1000)), "polygons")
            With MyisoLine
                ' A transparency of zero or less falls back to alpha 50.
                .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR))
                .Name = "Isoline"
                .Stroke = New Pen(Color.Green, 3)
                .IsHitTestVisible = True

            End With

            polygons.Polygons.Add(MyisoLine)
            DORVANEXMap.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf)
        End Try

    End Sub
    ''' <summary>
    ''' Returns a copy of the screen pixels at the form's size, starting from its client-area
    ''' origin, or Nothing if the capture fails.
    ''' </summary>
    Public Function ToImage() As Image
        Dim result As Image = Nothing
        Try
            Using _screenBit As New Bitmap(Width, Height)
                Using _screenGraph As Graphics = Graphics.FromImage(_screenBit)
                    Using g As Graphics = CreateGraphics()
                        _screenGraph.CopyFromScreen(PointToScreen(New Point()).X, PointToScreen(New Point()).Y, 0, 0, New Size(Width, Height))
                    End Using
                End Using
                ' The copy is made before the Using disposes _screenBit, so the returned image
                ' outlives it.
                result = New Bitmap(_screenBit)
            End Using
        Catch
            result = Nothing
        End Try
        Return result
    End Function

    Private Sub CboMapType_SelectedIndexChanged_1(sender As Object, e As EventArgs)
        ' Every combo item must be a GMapProvider, or DirectCast throws.
        DORVANEXMap.MapProvider = DirectCast(cboMapType.SelectedItem, GMap.NET.MapProviders.GMapProvider)
    End Sub


    Private Sub TS_BTN_TREND_Click(sender As Object, e As EventArgs)

        Dim F As New frmTrend
        F.Show(Me)

    End Sub

    Private Sub TS_BTN_CheckMissingItems_Click(sender As Object, e As EventArgs)

        Check_Web_Items(TS_ProgressBar1)

    End Sub

End Class
