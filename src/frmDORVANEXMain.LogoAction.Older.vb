' Handles the main map form's logo-action combo and several toolbar buttons. The logo-action
' handler reads the outlet chosen in cboOutlets and stores it in Outlet_Clicked. It then uses the
' action text, together with Model, _AppID and version settings, to open a photo, data, review,
' chart or street-view window, or to draw a trade-area circle on Circle_Overlay. The other
' handlers open trend and quadrant forms, return the map to the base case by clearing
' Active_TACTIC_ID and reloading markers, save polygons, and copy the coordinate label to the
' clipboard.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Any exception raised in any branch is shown in a message box and printed to debug output,
    ''' and the cursor is then reset after the Try block.
    ''' </summary>
    Private Sub btn_LogoAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LogoAction.Click
        Dim Activity_OUTL As Integer

        Try
            ' With nothing selected the handler returns at once, before the wait cursor is set.
            If cboOutlets.SelectedIndex = -1 Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Activity_OUTL = cboOutlets.ComboBox.SelectedValue
            ' Outlet_Clicked is a form-level field, so the chosen outlet stays available after
            ' this handler ends and is also written into the trade-area circle's Tag and Name.
            Outlet_Clicked = Activity_OUTL

            If cboLogoAction.Text = "Photo" Then
                Dim x As New MyPhotos1
                x.iniID(Activity_OUTL, Me.DORVANEXMap)
                x.Show()

            ElseIf cboLogoAction.Text = "RO Data" Then
                ' Within "RO Data" the form is picked first by Model and then by _AppID; the
                ' CLSUPER branch and any model not listed open nothing.
                If Model = "JPCST" Then
                    If _AppID = Utilities.AppID.Analyzer Then  '-----ANALYZER---------------------------------------------
                        ' A version_RO_FORM of 1 opens nothing, 0 opens the analyzer form, and any
                        ' other value falls through to the survey form.
                        If version_RO_FORM = 1 Then

                        ElseIf version_RO_FORM = 0 Then  'GRID, MSA, PHOTOS...
                            '==>LAUNCH MSA FROM analyzer,with the editor ON
                            frmOpenForm = New frmJP_Analyzer

                            frmOpenForm.iniID(Outlet_Clicked, Me.DORVANEXMap)
                            frmOpenForm.Show(Me)

                        Else
                            Dim x As New frmJP_Survey
                            x.iniID(Outlet_Clicked, Me.DORVANEXMap)
                            x.Show(Me)

                        End If

                    ElseIf _AppID = Utilities.AppID.Planner Then  'PLANNER
                        ' Unlike the other data forms, this planner form's iniID takes only the
                        ' outlet ID, and the tactic is set before iniID whenever one is active.
                        Dim x As New frmRO_JP_Planner
                        If Active_TACTIC_ID > 0 Then
                            x.set_is_a_Tactic(Active_TACTIC_ID)
                        End If
                        x.iniID(CInt(Outlet_Clicked))
                        x.Show()

                    ElseIf _AppID = Utilities.AppID.Survey Then
                        Dim x As New frmJP_Survey
                        x.iniID(Outlet_Clicked, Me.DORVANEXMap)
                        x.Show(Me)

                    End If

                ElseIf Model = "CLSUPER" Then

                ElseIf Model = "LAGAS" Then

                    If _AppID = Utilities.AppID.Analyzer Then  '-----ANALYZER---------------------------------------------
                        ' Version1 decides which generation of form opens: 11 or higher picks the
                        ' newer forms, so a value of 10 opens frmLAGAS_2Tabs here.
                        If Version1 >= 11 Then
                            frmOpenForm = New frmGasLatNew2analyzer
                            frmOpenForm.iniID(Outlet_Clicked, Me.DORVANEXMap)
                            frmOpenForm.Show(Me)
                        Else
                            frmOpenForm = New frmLAGAS_2Tabs
                            frmOpenForm.iniID(Outlet_Clicked, Me.DORVANEXMap)
                            frmOpenForm.Show(Me)
                        End If

                    ElseIf _AppID = Utilities.AppID.Planner Then
                        If Version1 >= 11 Then
                            frmOpenForm = New frmGasLatNew2planner
                            ' As in the JPCST planner branch, the active tactic is applied before
                            ' iniID, so the form is initialised already knowing it is a tactic.
                            If Active_TACTIC_ID > 0 Then
                                frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                            End If
                            frmOpenForm.iniID(Outlet_Clicked, Me.DORVANEXMap)
                            frmOpenForm.Show(Me)
                        Else
                            frmOpenForm = New frmGasLat
                            If Active_TACTIC_ID > 0 Then
                                frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                            End If
                            frmOpenForm.iniID(Outlet_Clicked, Me.DORVANEXMap)
                            frmOpenForm.Show(Me)
                        End If

                    End If

                End If

            ElseIf cboLogoAction.Text = "Review" And _AppID = Utilities.AppID.Planner Then
                    ' LAGAS and NAGAS models get OUTLET_REVIEW and every other model gets
                    ' Outlet_ViewerCST; both receive the outlet ID twice, through
                    ' setselectedEDS_ID and iniID.
                    If ZALLALIA.Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                        Dim x As New OUTLET_REVIEW

                        x.setselectedEDS_ID(Activity_OUTL)
                        x.iniID(Activity_OUTL, Me.DORVANEXMap)
                        x.Show()
                    Else
                        Dim x As New Outlet_ViewerCST
                        x.setselectedEDS_ID(Activity_OUTL)
                        x.iniID(Activity_OUTL, Me.DORVANEXMap)
                        x.Show()
                    End If

            ElseIf cboLogoAction.Text = "Trade Area" Then
                If _AppID = Utilities.AppID.Analyzer Then  '---------ANALYZER-----------------
                    '-------TRADE AREA------------------------------------------------
                    Dim dtGridData As DataTable

                    ' The outlet's own coordinates become the circle centre and the origin for
                    ' every distance below; if the outlet has no row, Rows(0) throws and the Catch
                    ' reports it.
                    dtGridData = BD.QueryView("Select laty_num, lonx_num, OUTL_NAME From OUTL Where OUTL_ID=" & Outlet_Clicked)


                    Dim MyPT As New GMap.NET.PointLatLng(dtGridData.Rows(0)("laty_num"), dtGridData.Rows(0)("lonx_num"))
                    Dim distanceMiles As Double

                    ' TA_Distance is treated as miles unless the unit is exactly "KM", in which
                    ' case it is converted; for example, 10 km becomes 10 / 1.609344 ≈ 6.21 miles.
                    If Not (My.Settings.TA_UNIT = "KM") Then '--- returns "KM, miles, or "
                        distanceMiles = My.Settings.TA_Distance
                    Else
                        distanceMiles = My.Settings.TA_Distance / 1.609344
                    End If


                    ' The circle's alpha is TA_Transparency, or 50 when that setting is 0. Each
                    ' click adds another polygon to Circle_Overlay rather than replacing an
                    ' earlier one.
                    Dim isCircle = New GMapPolygon(Utilities.DrawCircleSCB(MyPT, distanceMiles), "polygon")
                    isCircle.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <> 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                    isCircle.Stroke = New Pen(Color.Black, 3)
                    isCircle.Tag = ("T.A." & "|" & Outlet_Clicked)
                    isCircle.Name = Outlet_Clicked
                    Circle_Overlay.Polygons.Add(isCircle)
                    Dim dtOutl_Label As DataTable
                    ' Only labels flagged TA_AVAILABLE are read, in TA_SORT_ORDER. The second
                    ' column holds the text in the current language column, falling back to
                    ' english when that is empty.
                    dtOutl_Label = BD.QueryView("select NameID, if(" & Utilities.Language & " = '',english," & Utilities.Language & ") from OUTL_LABEL where TA_AVAILABLE=1 order by TA_SORT_ORDER")

                    Dim sFields As String = ""
                    Dim sSQL As String
                    Dim dtTradeAreas As DataTable
                    ' Builds a comma-separated select list of column-as-label pairs; for example,
                    ' rows (A, Sales) and (B, Vol) give "A as 'Sales',B as 'Vol'".
                    For t As Integer = 0 To dtOutl_Label.Rows.Count - 1
                        If t = 0 Then
                            sFields = If(sFields, "") & dtOutl_Label.Rows(t)(0) & " as '" & dtOutl_Label.Rows(t)(1) & "'"
                        Else
                            sFields = sFields & "," & dtOutl_Label.Rows(t)(0) & " as '" & dtOutl_Label.Rows(t)(1) & "'"
                        End If
                    Next

                    ' With no available labels the handler stops here, but the circle added above
                    ' stays on the overlay.
                    If sFields.Length = 0 Then
                        MsgBox("T.A. summary doesn't have any fields selected.")
                        Exit Sub
                    End If

                    ' Selects the chosen fields for every outlet closer than the radius, nearest
                    ' first. Coordinates and radius are formatted with InvariantCulture so a dot
                    ' is always the decimal separator. The LEFT join on the active product and
                    ' tactic 0 keeps outlets that have no VVSR_TAC row.
                    sSQL = "Select 1 as Row, " & sFields & ", GetDistance(" & Convert.ToString(dtGridData.Rows(0)("laty_num"), Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(dtGridData.Rows(0)("lonx_num"), Globalization.CultureInfo.InvariantCulture _
                                         ) & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                                 " As Dist " &
                                                 " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                                 " And VVSR_TAC.Ref_Prod=" & Utilities.Active_Product & " And VVSR_TAC.Tactic_ID=0) " &
                                                 " where(GetDistance(" & Convert.ToString(dtGridData.Rows(0)("laty_num"), Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(dtGridData.Rows(0)("lonx_num"), Globalization.CultureInfo.InvariantCulture _
                                             ) & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < " & If(Not (My.Settings.TA_UNIT = "KM"), My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344).ToString(Globalization.CultureInfo.InvariantCulture) & ") " &
                                                 " Order by GetDistance(" & Convert.ToString(dtGridData.Rows(0)("laty_num"), Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(dtGridData.Rows(0)("lonx_num"), Globalization.CultureInfo.InvariantCulture _
                                                                     ) & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"

                    dtTradeAreas = BD.queryDataTable(sSQL)

                Else '-----------------------PLANNER-------------------------------------------

                    ' TA_Source 0 measures the radius against the ATCF column; any other value
                    ' uses CONV_RATE.
                    Dim strDistColumn As String = ""
                    If My.Settings.TA_Source = 0 Then

                        strDistColumn = "ATCF"

                    Else
                        strDistColumn = "CONV_RATE" 'This is the actual column name in the mysql table that stores 
                        'the Drive Distance for the TA# 10
                    End If

                    ' Finds outlets in tactic 10 whose CR row from the clicked outlet, for the
                    ' active product, is within the radius in miles.
                    Dim dt As DataTable = BD.QueryView("Select OUTL_ID, LATY_NUM, LONX_NUM   " &
                    "FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID    " &
                    " Where(VVSR_TAC.TACTIC_ID = 10) " &
                    " AND CR." & strDistColumn & "<=" & If(Not (My.Settings.TA_UNIT = "KM"), My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344).ToString(Globalization.CultureInfo.InvariantCulture) & " And CR.FR_OUTL_ID=" & Outlet_Clicked &
                    " AND REF_PROD =" & Active_Product & "; ")

                    ' The circle is centred on the clicked outlet. When that outlet has no row,
                    ' Rows(0) throws, the Catch reports it, and no circle is drawn.
                    Dim dtCenter As DataTable = BD.QueryView("Select laty_num, lonx_num From OUTL Where OUTL_ID=" & Outlet_Clicked)
                    Dim MyPT As New GMap.NET.PointLatLng(dtCenter.Rows(0)("laty_num"), dtCenter.Rows(0)("lonx_num"))

                    Dim distanceMiles As Double
                    If Not (My.Settings.TA_UNIT = "KM") Then '--- returns "KM, miles, or "
                        distanceMiles = My.Settings.TA_Distance
                    Else
                        distanceMiles = My.Settings.TA_Distance / 1.609344
                    End If

                    ' The circle is built and styled exactly as in the analyzer branch, with the
                    ' same miles radius and transparency fallback.
                    Dim isCircle = New GMapPolygon(Utilities.DrawCircleSCB(MyPT, distanceMiles), "polygon")
                    isCircle.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <> 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                    isCircle.Stroke = New Pen(Color.Black, 3)
                    isCircle.Tag = ("T.A." & "|" & Outlet_Clicked)
                    isCircle.Name = Outlet_Clicked
                    Circle_Overlay.Polygons.Add(isCircle)
                    ' The Else branch runs for every non-Analyzer app, including Survey, so the
                    ' AppID test limits the review window to Planner.
                    If My.Settings.TA_REVIEW_RPT = True And Utilities._AppID = Utilities.AppID.Planner Then
                        Dim FRM_Trade_AREA As New FRM_Trade_AREA_VV
                        FRM_Trade_AREA.IniID(Outlet_Clicked)
                        FRM_Trade_AREA.Show()
                    End If

                End If
            ElseIf cboLogoAction.Text = "Vol Chart" Then
                Utilities.Graph_Tooltip(Activity_OUTL, Me.DORVANEXMap)
            ElseIf cboLogoAction.Text = "Street View" Then
                Dim x As New frmStreetViewGoogle

                ' The same coordinate query runs twice, taking column 0 as latitude and column 1
                ' as longitude; a missing outlet row throws and is reported by the Catch.
                x.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0)(0), BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0)(1), Outlet_Clicked)
                ' The street-view window is sized to match the main form.
                x.Width = Me.Width
                x.Height = Me.Height
                x.Show()
                ' After the window is shown, the map is recentred on the latitude and longitude
                ' that the street-view form exposes.
                DORVANEXMap.Position = New PointLatLng(x._Latitudes, x._Longitudes)

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            Debug.Print(ex.Message)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub TS_BTN_TREND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_BTN_TREND.Click
        Dim x As New frmTrend()
        x.Show(Me)
    End Sub

    Private Sub ToolStripButton6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dim quadForm As New frm_Quad_Rank_List

        With quadForm
            ' The active tactic is passed as a string, with an empty second argument.
            .ini(CStr(Active_TACTIC_ID), "", DORVANEXMap)
            .Show()
        End With
    End Sub

    Private Sub ToolStripButton7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Dim quadForm As New frmQuadAllBrands

        With quadForm
            .ini_(DORVANEXMap, Active_TACTIC_ID)
            .Show()
        End With
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        ' The tactic is cleared before the markers are reloaded, so the reload for the active
        ' product refills the autocomplete box, the outlet combo and the image list for the base
        ' case.
        Active_TACTIC_ID = 0

        Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")

        TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
    End Sub

    Private Sub SaveBCGPOLYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBCGPOLYToolStripMenuItem.Click
        Production_Routines.Save_BCGPOLY_MYSQL()
    End Sub

    Private Sub TS_LATLON_TXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_LATLON_TXT.Click
        ' The clipboard is cleared first, so a label that is blank once the parentheses are
        ' stripped leaves the clipboard empty; for example, "(12.5, -70.1)" is copied as "12.5,
        ' -70.1".
        System.Windows.Forms.Clipboard.Clear()
        If TS_LATLON_TXT.Text.Replace("(", "").Replace(")", "").Trim() <> "" Then
            System.Windows.Forms.Clipboard.SetText(TS_LATLON_TXT.Text.Replace("(", "").Replace(")", "").Trim())
        End If
    End Sub

End Class
