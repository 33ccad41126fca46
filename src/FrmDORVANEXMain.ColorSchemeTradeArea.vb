Imports GMap.NET
Imports GMap.NET.MapProviders

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Toolbar and menu handlers of the main ribbon form: the outlet filter, the ribbon colour
    ''' schemes, geocoding of outlet addresses, the table export, map snapshots, KML loading,
    ''' clearing of map overlays and switching the interface language. Most handlers create a tool
    ''' form, pass it the form's map control through its init method and then show it. The
    ''' overlay-clearing handlers act directly on overlays that the form holds.
    ''' </summary>
    Private Sub ToolStripButton37_Click(sender As Object, e As EventArgs) Handles lbl_Filter.Click
        Try
            ' The query runs only when the box is not empty and does not hold the placeholder word
            ' "Filter" in any letter case. The text becomes the WHERE clause as typed. Each row is
            ' labelled "id / name", or just the id when the name is null.
            If txt_Outl_Filter.Text <> "" And txt_Outl_Filter.Text.ToUpper <> "FILTER" Then
                Dim tab As DataTable = BD.QueryView("Select OUTL.OUTL_ID, cast( concat(OUTL.OUTL_ID,  if(OUTL.OUTL_NAME is null, '', concat(' / ' ,OUTL.OUTL_NAME))) as char) as Name from OUTL left JOIN VVSR_TAC on VVSR_TAC.tactic_id=0 and VVSR_TAC.outl_id=OUTL.outl_id and VVSR_TAC.ref_prod=1 Where " & txt_Outl_Filter.Text & " Order by OUTL.OUTL_ID")
                FillStripComboBox(cboOutlets, tab, False, "")
                cboOutlets.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton39_Click(sender As Object, e As EventArgs) Handles ToolStripButton39.Click
        Archivo_Source = ""
        Dim frmViewTacticX As New frmViewTactic
        frmViewTacticX._INI(DORVANEXMap, 0, 0)
        frmViewTacticX.Show()
    End Sub


    Private Sub TSB_Choose_Label_Click_1(sender As Object, e As EventArgs) Handles TSB_Choose_Label.Click
        Dim f As New FrmSelectLabels
        f.INI(False, DORVANEXMap)

        f.ShowDialog()
        ' Markers are re-themed only when the label dialog closes with Yes, but the map is
        ' refreshed in either case.
        If f.DialogResult = DialogResult.Yes Then
            Create_Marker_Theme(_Label, ImageList1)
        End If
        DORVANEXMap.Refresh()
    End Sub

    Private Sub btnQuadTM_Click(sender As Object, e As EventArgs)
        With New frmQuad1
            .INI(DORVANEXMap)
            ' The tactic id is passed only when one is active, meaning greater than zero.
            If Active_TACTIC_ID > 0 Then .set_is_a_Tactic(Active_TACTIC_ID)
            .Show()
        End With
    End Sub


    ''' <summary>
    ''' One handler serves all three scheme buttons. A branch acts only when its button is checked,
    ''' and it unchecks the other two so only one scheme button stays checked. Each branch also
    ''' stores its colour in DORVANEX_APP_COLOR.
    ''' </summary>
    Private Sub ColorSchemeButton_Click(sender As Object, e As EventArgs) Handles TS_btn_Blue.Click, TS_btn_Black.Click, TS_btn_Silver.Click

        'Get the clicked color scheme button.
        Dim clickedButton As ToolStripButton = TryCast(sender, ToolStripButton)

        'Change the ribbon form color scheme based on clicked button.
        If clickedButton Is Me.TS_btn_Blue Then
            ' A click that leaves the button unchecked changes nothing.
            If clickedButton.Checked Then
                DORVANEX_APP_COLOR = Color.FromArgb(CInt((CByte(187))), CInt((CByte(212))), CInt((CByte(246))))
                Me.RibbonControlAdv1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
                Me.ColorScheme = Syncfusion.Windows.Forms.Tools.RibbonForm.ColorSchemeType.Blue
                TS_btn_Silver.Checked = False
                TS_btn_Black.Checked = False
                Me.STATUS_STRIP.OfficeColorScheme = Me.RibbonControlAdv1.OfficeColorScheme
                Me.STATUS_STRIP.VisualStyle = Syncfusion.Windows.Forms.Tools.StatusStripExStyle.Metro
                Me.STATUS_STRIP.BackColor = Color.FromArgb(CInt((CByte(187))), CInt((CByte(212))), CInt((CByte(246))))
                Me.Refresh()
            End If
        End If
        If clickedButton Is Me.TS_btn_Silver Then
            If clickedButton.Checked Then
                DORVANEX_APP_COLOR = Color.FromArgb(CInt((CByte(202))), CInt((CByte(207))), CInt((CByte(217))))
                Me.RibbonControlAdv1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
                Me.ColorScheme = Syncfusion.Windows.Forms.Tools.RibbonForm.ColorSchemeType.Silver
                TS_btn_Blue.Checked = False
                TS_btn_Black.Checked = False
                With Me.STATUS_STRIP
                    .OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
                    .VisualStyle = Syncfusion.Windows.Forms.Tools.StatusStripExStyle.Metro
                End With
                ' In the silver branch this colour goes to the form's BackColor, while the blue
                ' and black branches set the status strip's BackColor.
                Me.BackColor = Color.FromArgb(CInt((CByte(202))), CInt((CByte(207))), CInt((CByte(217))))
                Me.Refresh()

            End If
        End If
        If clickedButton Is Me.TS_btn_Black Then
            If clickedButton.Checked Then
                DORVANEX_APP_COLOR = Color.FromArgb(CInt((CByte(113))), CInt((CByte(113))), CInt((CByte(113))))
                Me.RibbonControlAdv1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
                Me.ColorScheme = Syncfusion.Windows.Forms.Tools.RibbonForm.ColorSchemeType.Black
                TS_btn_Silver.Checked = False
                TS_btn_Blue.Checked = False
                Me.STATUS_STRIP.OfficeColorScheme = Me.RibbonControlAdv1.OfficeColorScheme
                Me.STATUS_STRIP.VisualStyle = Syncfusion.Windows.Forms.Tools.StatusStripExStyle.Metro
                Me.STATUS_STRIP.BackColor = Color.FromArgb(CInt((CByte(113))), CInt((CByte(113))), CInt((CByte(113))))
            End If
        End If


    End Sub

    Private Sub CKBX_MENU_BUTTON_VISIBLE_CheckStateChanged(sender As Object, e As EventArgs) Handles CKBX_MENU_BUTTON_VISIBLE.CheckStateChanged
        RibbonControlAdv1.MenuButtonVisible = CKBX_MENU_BUTTON_VISIBLE.Checked

    End Sub

    Private Sub SearchAddressFromLatLonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchAddressFromLatLonToolStripMenuItem.Click
        ' Outlets are reverse-geocoded one at a time on the UI thread. The title shows zero-based
        ' progress, so the first outlet reads "0 of n".
        Dim tm As DataTable = BD.QueryView("select outl_id, laty_num, lonx_num from OUTL   order by outl_id")
        For i = 0 To tm.Rows.Count - 1
            Me.Text = i & " of " & tm.Rows.Count

            Dim currentMarkers As List(Of Placemark)
            Dim status As GeoCoderStatusCode
            currentMarkers = Nothing
            ' Each outlet's stored latitude and longitude are looked up through the GMap.NET
            ' Google provider, which fills currentMarkers with candidate placemarks.
            status = GMapProviders.GoogleMap.GetPlacemarks(New PointLatLng(CDbl(tm.Rows(i)("laty_num")), CDbl(tm.Rows(i)("lonx_num"))), currentMarkers)
            If (status = GeoCoderStatusCode.OK) AndAlso (currentMarkers IsNot Nothing) Then
                Dim index As Integer
                index = 0

                For Each placemark As Placemark In currentMarkers
                    If Not String.IsNullOrEmpty(placemark.Address) Then

                        ' Only the first placemark with a non-empty address is written, and later
                        ' ones only increase index. Single quotes are stripped so the address fits
                        ' inside the quoted SQL literal.
                        If index = 0 Then
                            BD.QueryUpdate("update OUTL set address1='" & Convert.ToString(placemark.Address).Replace("'", "") & "' where outl_id=" & tm.Rows(i)("outl_id"))
                        End If
                        index += 1
                    End If
                Next placemark
            End If

        Next
        MsgBox("finished")
    End Sub

    Private Sub TSB_CREATE_PZS_Click(sender As Object, e As EventArgs) Handles TSB_CREATE_PZS.Click
        ' The wait cursor covers only the confirmation, because the price-zone form is shown
        ' modelessly and Show returns at once.
        Me.Cursor = Cursors.WaitCursor

        Dim ausgwahl As DialogResult
        ausgwahl = MessageBox.Show("Are you sure you want to create Price Zones? ", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ausgwahl = DialogResult.Yes Then
            With New FRM_RUN_PZ
                .Show(Me)
            End With
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles TSBtn_Routing.Click

    End Sub

    Private Sub ToolStripButton42_Click(sender As Object, e As EventArgs) Handles TS_btn_ToExcel.Click
        ' And binds tighter than Or, so the export runs either for the first company name under
        ' that model, or for the second company name under any model.
        If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Or ApplicationEmpresaUser.ToUpper = "DORVANEX" Then
            If Do_U_Have_permission(My.Settings.SettingPermissFolder) Then
                Dim dta As DataSet = BD.QueryViewDataSet("Select * From OUTL")
                ' The file is named as the permission folder setting, then "Data_", the market
                ' name, "_", the date as yyyy-MM-dd and ".xls". The setting is concatenated
                ' directly, so it must end with a path separator.
                FastExportingMethod.ExportToExcel(dta, My.Settings.SettingPermissFolder & "Data_" & Market_Name & "_" & DateTime.Now.ToString("yyyy-MM-dd") & ".xls")
                MsgBox("Finished - " & My.Settings.SettingPermissFolder & "Data_" & Market_Name & "_" & DateTime.Now.ToString("yyyy-MM-dd") & ".xls")
            End If

        End If
    End Sub

    Private Sub HelpToolStripButton43_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton43.Click
        Try
            ' Opens the help page with the shell's default handler, and any failure shows a
            ' generic message.
            Process.Start("https://docs.example/Planner/HELP/")

        Catch ex As Exception
            MsgBox("Help could not be initialized.")
        End Try
    End Sub

    Private Sub AboutToolStripButton50_Click(sender As Object, e As EventArgs) Handles AboutToolStripButton50.Click
        Dim frmAbout1 As New frmAbout
        frmAbout1.Show()
    End Sub

    Private Sub ToolStripButton51_Click(sender As Object, e As EventArgs) Handles ToolStripButton51.Click
        Try
            Clipboard.Clear()
            ' The clipboard is cleared first, then a snapshot of the map control is placed on it
            ' as an image.
            Clipboard.SetImage(DORVANEXMap.ToImage)
        Catch ex As Exception
            MessageBox.Show("Image failed: " & ex.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub TSBtn_DrawStaticmap_Click(sender As Object, e As EventArgs) Handles TSBtn_DrawStaticmap.Click
        With New StaticImage
            .INI(DORVANEXMap)
            .Show()
        End With
    End Sub


    Private Sub ToolStripButton33_Click(sender As Object, e As EventArgs) Handles TSBtn_SaveWinAS.Click
        Try
            Using sfd As New SaveFileDialog
                sfd.Filter = "PNG (*.png)|*.png"
                sfd.FileName = "DORVANEX Image"
                Dim _Img As Image = DORVANEXMap.ToImage
                If Not _Img Is Nothing Then
                    ' The Using block disposes the snapshot whether or not the user confirms the
                    ' save dialog.
                    Using _Img
                        If sfd.ShowDialog = DialogResult.OK Then
                            _Img.Save(sfd.FileName)
                            MessageBox.Show("Image saved: " + sfd.FileName, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Image failed to save: " & ex.Message, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExitToolStripButton54_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub ToolStripButton58_Click(sender As Object, e As EventArgs) Handles ToolStripButton58.Click
        Dim CORE As String = ("Enter 1 for regular KML, or 2 for OSM KML's source or 3 to read with Linq")
        Dim TITLE As String = ("Open KML File")
        Dim [DEFAULT] As String = "1"

        Dim MyValue As Object = InputBox(CORE, TITLE, [DEFAULT])
        If MyValue Is "" Then
            MyValue = [DEFAULT]

        ElseIf Not IsNumeric(MyValue) Then
            MsgBox("Value was neither 1 nor 2...")
        ElseIf (MyValue = 2) Then
            Load_KML_From_OSM(DORVANEXMap)
        ElseIf (MyValue = 1) Then
            Load_KML(DORVANEXMap, Nothing)
        ElseIf (MyValue = 3) Then
            Load_KML_LINQ(DORVANEXMap, Nothing)
        Else
            MsgBox("Value was neither 1 nor 2...")
        End If
    End Sub


    Private Sub SettingsToolStripButton62_Click_1(sender As Object, e As EventArgs) Handles TS_TRADEAREA_SETTINGS.Click
        Dim frm As New frmTradeAreaSettings
        frm.Show()
    End Sub

    Private Sub LoadAreasToolStripButton63_Click(sender As Object, e As EventArgs) Handles LoadAreasToolStripButton63.Click
        With New FRM_AREAS_POLYGONS_NEW
            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With
    End Sub


    Private Sub LoadKMLToolStripButton64_Click(sender As Object, e As EventArgs) Handles LoadKMLToolStripButton64.Click
        With New frmKMLlayers1
            .INI(DORVANEXMap)
            .Show(Me)
        End With
    End Sub

    Private Sub TravelToolStripButton65_Click(sender As Object, e As EventArgs) Handles TravelToolStripButton65.Click
        Dim IsoPolys As New IsoChrones
        ' Isochrones are computed around the map's current centre, using the distance stored in
        ' the settings.
        IsoPolys.Calc_ISO_DIST(DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, My.Settings.TA_Distance)
    End Sub
    Private Sub OverlayToolStripButton66_Click(sender As Object, e As EventArgs) Handles OverlayToolStripButton66.Click
        With New frmPICTURElayers
            .ini_(DORVANEXMap)
            .Show()
        End With
    End Sub

    Private Sub MarketsToolStripButton67_Click(sender As Object, e As EventArgs) Handles MarketsToolStripButton67.Click
        objects.Markers.Clear()
    End Sub
    Private Sub PolygonsToolStripButton_Click(sender As Object, e As EventArgs) Handles ToolStripButton68.Click
        ' Clearing the polygons also turns off draw mode and hides the save button, so the drawing
        ' state matches the emptied overlay.
        polygons.Polygons.Clear()
        polygons.Markers.Clear()
        Draw_Poly_Flag = False
        ckbx_Draw_Polygon.Checked = False
        But_Save_Poly.Visible = False
    End Sub
    Private Sub CirclesToolStripButton_Click(sender As Object, e As EventArgs) Handles CirclesToolStripButton.Click
        Circle_Overlay.Polygons.Clear()
        TS_LBL_STATUS.Text = ""
        TS_LBL_STATUS.Visible = False
    End Sub
    Private Sub DistanceToolStripButton_Click(sender As Object, e As EventArgs) Handles DistanceToolStripButton.Click

        Dist_Overlay.Clear()
        TS_LBL_STATUS.Text = ""

        TS_LBL_STATUS.Visible = False
        ' Besides clearing the distance overlay and status text, this unchecks the distance tool.
        TSB_DISTANCE.Checked = False
    End Sub
    Private Sub KMLToolStripButton_Click(sender As Object, e As EventArgs) Handles KMLToolStripButton.Click
        KML_Overlay.Markers.Clear()
        KML_Overlay.Polygons.Clear()
    End Sub

    Private Sub ObjectMarkToolStripButton_Click(sender As Object, e As EventArgs) Handles ObjectMarkToolStripButton.Click
        objectsMark.Markers.Clear()
    End Sub

    Private Sub FindAddressToolStripButton14_Click(sender As Object, e As EventArgs) Handles TSBtn_FindAddress.Click
        Try
            ' The existing find-address form is reused while it can take focus. If the check
            ' returns False or throws, for example when the field is Nothing, a new form is
            ' created, initialized with the map and shown.
            If frmFindAddress1.CanFocus = False Then
                frmFindAddress1 = New frmFindAddress
                frmFindAddress1.ini_(DORVANEXMap)
                frmFindAddress1.Show(Me)
            Else
                frmFindAddress1.Show(Me)
            End If
        Catch ex As Exception
            frmFindAddress1 = New frmFindAddress
            frmFindAddress1.ini_(DORVANEXMap)
            frmFindAddress1.Show(Me)
        End Try
    End Sub

    Private Sub GOOGLEToolStripButton47_Click(sender As Object, e As EventArgs) Handles GOOGLEToolStripButton47.Click
        With New FrmStreetViewGoogle
            ' The Street View form opens at NewCenter with this form's size, and it is moved onto
            ' this form's position after it is shown.
            .ini_(NewCenter.Lat, NewCenter.Lng, 0)
            .Width = Me.Width
            .Height = Me.Height

            .Show()
            .Top = Me.Top
            .Left = Me.Left
        End With
    End Sub

    Private Sub Settings_Click(sender As Object, e As EventArgs) Handles Settings.Click
        ' The current language is saved before the settings dialog, so a change made in the dialog
        ' can be detected afterwards.
        Dim _language As String = Language
        Dim x As New frmSettings
        x.INI_(TS_LBL_LANGUAGE)
        x.ShowDialog()

        If Not _language = Language Then
            ' The translation table is loaded twice, and translation() runs after each load. The
            ' first load pairs the base text with the upper-cased old-language text, and the
            ' second pairs the new-language text with the upper-cased base text.
            tbTranslation = BD.QueryView("Select TEXTO, upper(" & _language & ") as `TEXT` from TRANSLATIONS where " & _language & " is not null  and " & _language & " not like '';")
            translation()
            tbTranslation = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & Language & " is not null  and " & Language & " not like '';")
            translation()
            ' Lookup rows are reloaded with the name in the new language, falling back to
            ' CODE_NAME when that column is empty.
            tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        End If

    End Sub

End Class
