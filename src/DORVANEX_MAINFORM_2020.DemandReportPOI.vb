Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Microsoft.VisualBasic.ApplicationServices
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Drawing
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports System.Windows.Documents.FlowDocument
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing.Drawing2D

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub MyForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseMove
        ' While the zoom-tool-view box is checked, the zoom control stays as that box set it.
        If TS_CKBX_ZOOMToolView.Checked Then Exit Sub
        Try
            If TS_ZoomContol.Visible Then
                ' When the control is visible, it hides as soon as the pointer leaves its bounds.
                If TS_ZoomContol.Bounds.Contains(e.Location) Then
                    TS_ZoomContol.Visible = True
                Else
                    TS_ZoomContol.Visible = False
                End If

            Else
                ' When hidden, it appears once the pointer comes within 2 pixels of the map's left
                ' edge.
                If e.X < 2 Then
                    TS_ZoomContol.Visible = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    Public Sub SavePoly(ByVal poly As List(Of PointLatLng), ByVal outl_name As String)

        ' The new id is the current maximum plus one. On an empty table NZ gives 0, so the first
        ' area gets 1.
        Dim DT_POLY As DataTable = BD.QueryView("Select max(AREA_ID) from AREAS")
        Dim NEWID As Integer = Class1.NZ(DT_POLY.Rows(0).Item(0), 0)
        NEWID = NEWID + 1
        Dim AREA_NAME = outl_name

        ' Backslashes and quotes in the name are escaped for the MySQL literal. LEVEL1 is always
        ' 'TC' and TACTIC_ID 0.
        BD.QueryInsert("insert into AREAS(AREA_ID, Deletable, Area_Name,LEVEL1,LEVEL2, TACTIC_ID) values (" & NEWID & ",1,'" & Replace(Replace(AREA_NAME, "\", "\\"), "'", "''") & "','TC',''," & 0 & ")")


        ' Vertices are numbered from 1 in list order. The bounds query below uses seqNum to
        ' rebuild the ring in the same order.
        Dim i As Integer = 1
        For Each pntll In poly
            BD.QueryInsert("insert into AREAS_COORDINATES(seqNum, lat,lon,Area_ID) values (" & i & "," & pntll.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & pntll.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & NEWID & ")")
            i = i + 1
        Next

        ' group_concat_max_len is raised so long vertex lists are not cut off. The vertices are
        ' written as "lat lon" pairs in seqNum order, and MySQL accepts the ring only if the first
        ' point is repeated at the end.
        Dim query As String = "SET group_concat_max_len=4294967295;  " & _
                            "SET @ID=" & NEWID & "; Update AREAS  Set Bounds=( Select   ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY seqNum) ,'))' ) ) " & _
                            " From(AREAS_COORDINATES)  Where(AREA_ID = @ID)  Group by  AREAS_COORDINATES.AREA_ID) " & _
                            " where AREA_ID=@ID;"
        ' The SET statements, @ID and the UPDATE go to the server together in one call.
        BD.ExecuteQuerytAlter(query)
    End Sub
    Private Sub DemandRptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DemandRptToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        ' The outlet is the marker at OUTL_POS, and the isochrone is centred on its position.
        currentOutlet = Outlet_Overlay.Markers(OUTL_POS)
        Dim POLY As New List(Of PointLatLng)

        ' Same distance conversion as IsochroneToolStripMenuItem_Click: KM × 1000, otherwise miles
        ' × 1.609344 × 1000 metres.
        POLY = Isochrone.Generate_Isocrone(currentOutlet.Position.Lat, currentOutlet.Position.Lng,
                                           If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance * 1000, My.Settings.TA_Distance * 1.609344 * 1000))
        Dim myPoly As New GMapPolygon(POLY, "polygons")

        With myPoly
            .Fill =
            New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR))
            .Stroke = New Pen(Color.Green, 3)
            .IsHitTestVisible = True
        End With


        ' Builds WKT as lat-lng pairs, e.g. points (1.5, 2) and (3, 4) give "
        ' ST_GEOMFROMTEXT('POLYGON((1.5 2,3 4))')" once the trailing comma is cut.
        Dim STR_POLY As String = " ST_GEOMFROMTEXT('POLYGON(("
        For I = 0 To POLY.Count - 1
            STR_POLY = STR_POLY & POLY.Item(I).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & POLY.Item(I).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

        Next
        STR_POLY = Strings.Left(STR_POLY, Len(STR_POLY) - 1)
        STR_POLY = STR_POLY & "))')"


        ' Draws the sociodemographic areas inside the isochrone before the totals are queried.
        Display_SOCIODEMOG_AREAS(POLY, DORVANEXMap, TS_ProgressBar1)

        Me.Cursor = Cursors.Default

        'now add the SQL queries

        Dim DT_DEMOG As DataTable = BD.QueryView("Select SUM(D.POPULATION_CNT) As Pop, " &
                                                "SUM(D.HSEHLD_CNT) As HHLD,  Round(SUM(D.MED_HH_INC_AMT*HSEHLD_CNT)/SUM(D.HSEHLD_CNT),0)  As Inc, SUM(D.AUTO_CNT) As AUTOS " &
                                                "From D  " &
                                                "where  ST_CONTAINS((Select " & STR_POLY & "), point( LATY_NUM, LONX_NUM)) ;")


        ' The query above totals D rows whose point lies inside the polygon. Income is the
        ' household-weighted mean, e.g. 100 households at 4 and 300 at 8 give (400 + 2400) / 400 =
        ' 7. The polygon name shows population, households and cars, while income only goes to the
        ' dashboard.
        myPoly.Name = " POP: " & DT_DEMOG.Rows(0).Item(0) & " HHLD:   " & ControlChars.Lf & DT_DEMOG.Rows(0).Item(1) & ControlChars.Lf & " Cars:  " & DT_DEMOG.Rows(0).Item(3)

        polygons.Polygons.Add(myPoly)
        DORVANEXMap.Refresh()
        Dim frm As New Frm_CST_DASHBOARD
        With frm
            ' The dashboard receives the whole one-row result table.
            .iniID(DT_DEMOG)
            .Show()
        End With

    End Sub
    Private Sub TS_CKBX_ZOOMToolView_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        TS_ZoomContol.Visible = TS_CKBX_ZOOMToolView.Checked
    End Sub
    Private Sub IncomeToSquareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeToSquareToolStripMenuItem.Click

        Dim selectedArea As RectLatLng? = Nothing
        selectedArea = DORVANEXMap.SelectedArea
        ' SelectedArea is never Nothing, so .Value is safe to read. An empty rectangle means
        ' nothing was selected.
        If selectedArea.Value.IsEmpty Then
            MessageBox.Show("Select desired map area by holding Shift and dragging", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' The corners go top-left, bottom-left, bottom-right, top-right. For Lat 10, Lng 20,
        ' HeightLat 1 and WidthLng 2 they are (10,20), (9,20), (9,22), (10,22).
        Dim pp As New List(Of PointLatLng)
        pp.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
        pp.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
        pp.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
        pp.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))

        Dim POLY As List(Of PointLatLng) = pp
        ' The WKT repeats POLY(0) at the end to close the ring. The query returns the DMD_ID of
        ' every D row whose point lies inside the rectangle.
        Dim sql As String = "Select DMD_ID From " & _
         " (Select DMD_ID  From D  where  ST_CONTAINS( ST_GEOMFROMTEXT('POLYGON(  (" & POLY.Item(0).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & POLY.Item(0).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & POLY.Item(1).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & POLY.Item(1).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & POLY.Item(2).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & POLY.Item(2).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & POLY.Item(3).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & POLY.Item(3).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " & POLY.Item(0).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & POLY.Item(0).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")   )'), point( LATY_NUM, LONX_NUM))  ) As C"
        Dim DMD_BARRIOS As DataTable = BD.queryDataTable(sql)
        Dim message = "Enter an income code between 1 And 12"
        Dim caption = "Income Setting"
        Dim defaultValue = "1"
        Dim msgValue
        msgValue = InputBox(message, caption, defaultValue)
        ' When this test matches an empty reply, msgValue only takes the default and no update
        ' runs. Only a non-empty numeric reply reaches the update.
        If msgValue Is "" Then
            msgValue = defaultValue
        Else
            ' IsNumeric is the only check on the reply. Without any demand areas in the rectangle,
            ' nothing is updated.
            If Not IsNumeric(msgValue) Then Exit Sub
            If DMD_BARRIOS.Rows.Count = 0 Then Exit Sub
            Dim sqlUPD As String = "Update D  Set D.MED_HH_INC_AMT =" & msgValue & " where DMD_ID In ( "
            ' The loop quotes every id but the last followed by a comma, and the last is appended
            ' without one. Ids 5, 7 and 9 give '5', '7', '9'. With one row the loop does not run.
            For I = 0 To DMD_BARRIOS.Rows.Count - 2
                sqlUPD = sqlUPD & "'" & DMD_BARRIOS.Rows(I).Item(0) & "'," & ControlChars.NewLine
            Next
            sqlUPD = sqlUPD & "'" & DMD_BARRIOS.Rows(DMD_BARRIOS.Rows.Count - 1).Item(0) & "'"
            BD.QueryUpdate(sqlUPD & ");")
            MsgBox("Income Of all demand areas has been updated!")
        End If


    End Sub
    Private Sub DataEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataEntryToolStripMenuItem.Click
        Dim frm As New Frm_Traffic_Entry
        With frm
            .Show()
        End With

    End Sub
    Private Sub TSckbxQuickPanel_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Shows or hides the ribbon's quick panel to match the box.
        DORVANEXRibbon.QuickPanelVisible = TSckbxQuickPanel.Checked

    End Sub
    Private Sub TS_CHECK_Production_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The menu strip is visible only while the production option is checked.
        MenuStrip1.Visible = TS_CHECK_Production.Checked

    End Sub
    Private Sub Tckbx_center_cross_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Shows or hides the centre cross, then repaints so it takes effect at once.
        DORVANEXMap.ShowCenter = ckbx_center_cross.Checked
        DORVANEXMap.Refresh()
    End Sub
    Private Sub Btn_Layer_control_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SS_BTN_LAYER_CONTROL.Click
        Dim FRM As New Frm_Overlay_Control
        FRM.ini_(DORVANEXMap, Me)
        FRM.Show()
    End Sub
    Private Sub Btn_New_Quad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FRM As New Frm_Smart_Quad2
        With FRM
            .iniMap(DORVANEXMap)
            ' Opens the quad form for the current AREA_ID with arguments 4 and 0, the same as
            ' TS_btn_Smart_Quad_Click.
            .Quadini(4, AREA_ID, 0)


            .StartPosition = FormStartPosition.CenterParent
            .Show(Me)
        End With

    End Sub
    Private Sub TS_btn_Smart_Quad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FRM As New Frm_Smart_Quad2
        With FRM
            .IniMap(DORVANEXMap)
            .StartPosition = FormStartPosition.CenterParent
            .Quadini(4, AREA_ID, 0)
            .Show(Me)
        End With

    End Sub
    Private Sub TS_BTN_QuadAllBrands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FRM As New frmQuadAllBrands
        With FRM
            ' The form is set up for the active tactic.
            .ini_(DORVANEXMap, Active_TACTIC_ID)
            .StartPosition = FormStartPosition.CenterParent
            .Show(Me)
        End With
    End Sub
    Private Sub TS_BTN_QuadRank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frm_Quad_Rank_List

        With frm
            .ini(Active_TACTIC_ID, "", DORVANEXMap)
            .Show()
        End With

    End Sub
    Private Sub Markers_Clear_TS_BTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Removes every marker on the objects overlay, including the blinking rectangles.
        objects.Markers.Clear()
    End Sub
    Private Sub Polygons_Clear_TS_BTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Clears both the polygons and the markers of the polygons overlay, then leaves drawing
        ' mode and hides the save button.
        polygons.Polygons.Clear()
        polygons.Markers.Clear()
        Draw_Poly_Flag = False
        ckbx_Draw_Polygon.Checked = False


        But_Save_Poly.Visible = False

    End Sub

    Private Sub Circles_Clear_TS_BTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Circle_Overlay.Polygons.Clear()
        TS_LBL_STATUS.Text = ""
        TS_LBL_STATUS.Visible = False
    End Sub
    Private Sub Distance_Clear_TS_BTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Also unchecks distance mode so the next click does not keep measuring.
        Dist_Overlay.Clear()
        TS_LBL_STATUS.Text = ""
        TS_LBL_STATUS.Visible = False
        TSB_DISTANCE.Checked = False
    End Sub

    Private Sub TS_LBL_STATUS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TS_LBL_STATUS.TextChanged
        ' Any code that empties the status label also forgets the hovered polygon's id.
        If TS_LBL_STATUS.Text.Length = 0 Then
            Polygon_Enter_id = ""
        End If
    End Sub
    Private Sub KML_Clear_TS_BTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KML_Overlay.Markers.Clear()
        KML_Overlay.Polygons.Clear()

    End Sub
    Private Sub ImageOverlay_Clear_TS_BTN_Click()
        Image_Overlay.Markers.Clear()
    End Sub
    Private Sub Object_Clear_TS_BTN_Click_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        objectsMark.Markers.Clear()
    End Sub
    Private Sub PreviousToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousToolStripMenuItem1.Click
        ' Moves the map back to the centre saved in Prev_Center.
        DORVANEXMap.Position = Prev_Center

    End Sub
    Private Sub TrechosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrechosToolStripMenuItem.Click

        Dim frm As New frmHighwayNew
        frm.ini_(DORVANEXMap)
        frm.Show()

    End Sub
    Private Sub StreetviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StreetviewToolStripMenuItem.Click


        Dim StreetView As New NewStreet_View
        ' Street view opens at the position of the marker at OUTL_POS.
        currentOutlet = Outlet_Overlay.Markers.Item(OUTL_POS)

        StreetView.ini_(currentOutlet.Position.Lat, currentOutlet.Position.Lng, CInt(Outlet_Clicked))
        StreetView.Width = Me.Width
        StreetView.Height = Me.Height

        StreetView.Show()
        ' After Show, the map is recentred on the coordinates the street view form exposes.
        DORVANEXMap.Position = New GMap.NET.PointLatLng(StreetView._Latitude, StreetView._Longitude)
    End Sub
    Private Sub TTS_Clear_tactic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Tactic 0 is the base case. Outlet markers are reloaded so they no longer reflect the
        ' tactic.
        Active_TACTIC_ID = 0
        'refresh outlets
        Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")

        TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
    End Sub

    Private Sub SaveBCGPOLYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBCGPOLYToolStripMenuItem.Click
        Production_Routines.Save_BCGPOLY_MYSQL()

    End Sub
    Private Sub TS_LATLON_TXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_LATLON_TXT.Click
        Clipboard.Clear()
        ' Parentheses and surrounding spaces are removed, e.g. "(10.5, -66.9)" becomes "10.5,
        ' -66.9". If nothing remains, the clipboard stays empty.
        If TS_LATLON_TXT.Text.Replace("(", "").Replace(")", "").Trim <> "" Then Clipboard.SetText(TS_LATLON_TXT.Text.Replace("(", "").Replace(")", "").Trim)

    End Sub
    Private Sub TS_btN_POI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Its_a_city As Boolean = False
        Dim DtPoiLoc As DataTable

        Dim Here As Boolean = False
        ' The questions are asked before the selection is checked, so an empty selection only
        ' shows up after they are answered.
        Dim result As MsgBoxResult = MsgBox("Is it a city? " & Outlet_Clicked,
                                     MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo,
                                     " Concentracion de POI ")
        If result = vbYes Then

            Its_a_city = True

        End If
        Dim city = InputBox("Which City?")
        result = MsgBox("Here?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, " Proveedor ")
        If result = vbYes Then
            Here = True
        End If


        Dim selectedArea As RectLatLng? = Nothing
        selectedArea = DORVANEXMap.SelectedArea
        If selectedArea.Value.IsEmpty Then
            MessageBox.Show("Select desired map area by holding ALT", "GMap.NET", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If


        DtPoiLoc = Nothing


        TS_ProgressBar1.Visible = True

        ' dis is the distance along the top edge and disV along the left edge, both from
        ' Ole_Operations.Distance.
        Dim dis = Ole_Operations.Distance(DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat, DORVANEXMap.SelectedArea.LocationRightBottom.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat)
        Dim disV = Ole_Operations.Distance(DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat, DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationRightBottom.Lat)
        Dim nPointsH As Integer
        Dim nPointsV As Integer
        ' A city gets one sample per 3 units across and per 6 down, anything else one per 10. CInt
        ' rounds, so dis 12 outside a city gives 1.2 + 0.5 = 1.7, which becomes 2 columns.
        If Its_a_city Then
            nPointsH = CInt(dis / 3 + 0.5)
            nPointsV = CInt(disV / 6 + 0.5)

        Else
            nPointsH = CInt(dis / 10 + 0.5)
            nPointsV = CInt(disV / 10 + 0.5)
        End If
        ' Each sample sits at the centre of its grid cell. For Lat 10, HeightLat 1 and nPointsV 2,
        ' dLat is 0.5 and the rows fall at 9.75 and 9.25.
        Dim dLng As Double = DORVANEXMap.SelectedArea.WidthLng / nPointsH
        Dim dLat As Double = DORVANEXMap.SelectedArea.HeightLat / nPointsV
        objectsPoi.Markers.Clear()
        Dim D As String = ""
        Dim New_marker As ZALLALIA.MYBCG.NET.GMapMarkerImage

        Dim B As String = ""

        TS_ProgressBar1.Maximum = nPointsH * nPointsV
        TS_ProgressBar1.Value = 0

        ' The brand text goes to the finder unchanged, with alternatives separated by '|'.
        B = InputBox("Which Brand or retail offering would you like to search (separated by '|')?")

        Dim Outlet_POI_Id As Integer = 0

        ' The id is increased before each insert. With an empty table the first stored POI gets 2,
        ' otherwise the current maximum plus 2.
        If BD.QueryView("Select Count(*) From OUTL_POI").Rows(0).Item(0) = 0 Then

            Outlet_POI_Id = Outlet_POI_Id + 1
        Else
            Outlet_POI_Id = BD.QueryView("Select Max(OUTL_ID) From OUTL_POI;").Rows(0).Item(0) + 1
        End If


        For IH = 0 To nPointsH - 1
            For IV = 0 To nPointsV - 1
                ' "Here" picks GetPOIhere, anything else GetPOIgoogle, both queried at the same
                ' cell centre.
                If Here Then
                    DtPoiLoc = POI_FINDER.GetPOIhere(D, B, DORVANEXMap.SelectedArea.Lat - dLat / 2 - IV * dLat, DORVANEXMap.SelectedArea.Lng + dLng / 2 + IH * dLng, Its_a_city)
                Else
                    DtPoiLoc = POI_FINDER.GetPOIgoogle(D, B, DORVANEXMap.SelectedArea.Lat - dLat / 2 - IV * dLat, DORVANEXMap.SelectedArea.Lng + dLng / 2 + IH * dLng, Its_a_city)
                End If


                ' A green marker shows each sampled cell centre, labelled with its column and row.
                New_marker = New ZALLALIA.MYBCG.NET.GMapMarkerImage(New PointLatLng(DORVANEXMap.SelectedArea.Lat - dLat / 2 - IV * dLat, DORVANEXMap.SelectedArea.Lng + dLng / 2 + IH * dLng), Bitmap.FromFile(Logos_Dir & "green.png"), False)


                New_marker.ToolTipText = "Point " & IH & "," & IV

                objectsPoi.Markers.Add(New_marker)

                ' DoEvents lets the map and the progress bar repaint during the long request loop.
                Application.DoEvents()

                If DtPoiLoc.Rows.Count > 0 Then
                    For Each row As DataRow In DtPoiLoc.Rows
                        ' Results get a blue needle with the "Here" finder and a plain needle with
                        ' Google.
                        Dim Needle As Bitmap = Bitmap.FromFile(Logos_Dir & If(Here, "needleBlue.png", "needle.png"))
                        New_marker = New ZALLALIA.MYBCG.NET.GMapMarkerImage(New PointLatLng(row.Item("lat"), row.Item("lng")), Needle, False)
                        New_marker.ToolTipText = row.Item("name")
                        objectsPoi.Markers.Add(New_marker)
                        Outlet_POI_Id = Outlet_POI_Id + 1
                        ' INSERT IGNORE skips rows whose key already exists. Backslashes are
                        ' doubled and quotes dropped in name and vicinity, while quotes in the
                        ' city name are doubled.
                        Dim SQLISERT As String = "INSERT IGNORE into OUTL_POI(ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM,SUBURB, CITY) " &
                            " values (" & Outlet_POI_Id & "," & Outlet_POI_Id & ",'" & row.Item("name").Replace("\", "\\").Replace("'", "") & "'," & row.Item("lat") & "," & row.Item("lng") & ",'" & row.Item("vicinity").Replace("\", "\\").Replace("'", "") & "','" & Replace(Replace(city, "\", "\\"), "'", "''") & "');"
                        BD.QueryInsert(SQLISERT)
                    Next
                End If
                ' The progress bar steps once per sampled point, up to nPointsH × nPointsV.
                TS_ProgressBar1.Value += 1


            Next
        Next

        TS_ProgressBar1.Visible = False
        MsgBox("Done")


    End Sub

End Class
