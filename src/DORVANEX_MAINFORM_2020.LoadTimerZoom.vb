' Startup finishes in a one-shot load timer. In the planner application it reads the main tactic
' id from SETTINGS, shows that tactic's description as the active case and draws markers for it;
' otherwise it loads outlet markers. It then fills the boundary point list from BOUNDARY and
' centres the map. The zoom-changed handler keeps the zoom label, the zoom button colours, square
' visibility and the logo in step with whatever zoom the zoom buttons set. Reload handlers repeat
' the marker load, or clear and refill the traffic and demographic overlays.
Imports GMap.NET

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm



    Private Sub TimerLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerLoad.Tick
        ' The timer is disabled first so the startup work runs on one tick only.
        timerLoad.Enabled = False

        If _AppID = EnumModB.EnumApplication.DORVANEX_PLANNER2020 Then
            ' NZ turns a null MAIN_TACTIC_ID into 0, which the next test treats as the base case.
            ' SETTINGS must hold at least one row, as Rows(0) is read directly.
            Active_TACTIC_ID = NZ(BD.QueryView("select MAIN_TACTIC_ID from SETTINGS").Rows(0).Item(0), 0)
            If Active_TACTIC_ID > 0 Then
                ' A missing TACTIC row for this id shows the base case label, as in the reload
                ' handler.
                Dim rstact As DataTable = BD.queryDataTable("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Active_TACTIC_ID)
                If rstact.Rows.Count > 0 Then
                    TS_TXT_ACTIVE_CASE.Text = rstact.Rows(0).Item(0)
                Else
                    TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                End If
                Visualize_Markers(Active_Product, tbAutoComplete, cboOutlets, Me.ImageList1, , Utilities.Active_TACTIC_ID)
            Else
                TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, Me.ImageList1)

            End If
        Else
            Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, Me.ImageList1)
        End If
        'Carga de los trazos marcados como geofence
        pointsBoundary = New List(Of PointLatLng)

        ' Ordering by seqNum keeps the vertices in polygon order for the IsPointInPolygon test
        ' below.
        Dim cs As String = "Select Lat, Lon from  BOUNDARY order by seqNum;"
        Dim d As DataTable = BD.queryDataTable(cs)
        For j As Integer = 0 To d.Rows.Count - 1
            ' Each row becomes one vertex, with latitude from column 0 and longitude from column
            ' 1.
            Utilities.pointsBoundary.Add(New GMap.NET.PointLatLng(Double.Parse(d.Rows(j).Item(0).ToString), Double.Parse(d.Rows(j).Item(1).ToString)))
        Next
        ' Like with "*" wildcards matches any market name containing "HOKKAIDO_". For that company
        ' user the map goes to a fixed point at zoom 13, and the saved position is ignored.
        If ApplicationEmpresaUser.ToUpper = "TALDEFEN" And Market_Name Like "*HOKKAIDO_*" Then
            DORVANEXMap.Zoom = 13
            DORVANEXMap.Position = New PointLatLng(43.04886, 141.3521)
            DORVANEXMap.Refresh()
        Else
            ' The last saved position is reused only when it lies inside the boundary. Otherwise
            ' the first OUTL row centres the map. With no outlets the zoom is set to 3 and the
            ' position is left as it is.
            If IsPointInPolygon(pointsBoundary, New GMap.NET.PointLatLng(Double.Parse(My.Settings.Last_Lat), Double.Parse(My.Settings.Last_Lon))) = True Then
                DORVANEXMap.Position = New PointLatLng(Double.Parse(My.Settings.Last_Lat), Double.Parse(My.Settings.Last_Lon))
            Else
                cs = "Select Laty_NUM, Lonx_NUM from  OUTL Limit 1;"
                d = BD.queryDataTable(cs)
                If d.Rows.Count > 0 Then
                    DORVANEXMap.Position = New PointLatLng(Double.Parse(d.Rows(0).Item(0)), Double.Parse(d.Rows(0).Item(1)))
                Else
                    DORVANEXMap.Zoom = 3
                End If
            End If
            DORVANEXMap.Refresh()
        End If


        ' The flag is cleared only after markers and the map position are set, so it marks the end
        ' of startup.
        is_DORVANEXApp_Loading = False

    End Sub


    Private Sub TsZoom1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsZoom1.Click, tsZoom2.Click, tsZoom3.Click, tsZoom4.Click, tsZoom5.Click, tsZoom6.Click, tsZoom7.Click, tsZoom8.Click, tsZoom9.Click, tsZoom10.Click, tsZoom11.Click, tsZoom12.Click, tsZoom13.Click, tsZoom14.Click, tsZoom15.Click, tsZoom16.Click, tsZoom17.Click, tsZoom18.Click, tsZoomMas.Click, tsZoomMenos.Click, tsZoom19.Click, tsZoom20.Click, tsZoom21.Click
        ' A ToolStripItem's ToString returns its Text. "+" and "-" step one level, and any other
        ' text goes through Val, so "12" gives zoom 12.
        If sender.ToString = "+" Then
            DORVANEXMap.Zoom += 1
        Else
            If sender.ToString = "-" Then
                DORVANEXMap.Zoom -= 1
            Else
                DORVANEXMap.Zoom = Val(sender.ToString)
            End If
        End If


    End Sub

    Private Sub DORVANEXMap_OnMapZoomChanged() Handles DORVANEXMap.OnMapZoomChanged
        TS_LBL_ZOOM.Text = "  " & Translated_Str("Zoom") & ": " & DORVANEXMap.Zoom.ToString
        ChangeColorTsZoom(DORVANEXMap.Zoom, Color.LightSteelBlue)
        Adjust_Label_Display_to_Zoom1()
        ' In GMap.NET, ViewArea's Lat and Lng are its top-left corner, so the logo is anchored
        ' there at the current zoom.
        Draw_DORVANEX_LOGO(New PointLatLng(DORVANEXMap.ViewArea.Lat, DORVANEXMap.ViewArea.Lng), DORVANEXMap.Zoom)
        DORVANEXMap.Refresh()

    End Sub


    Private Sub Adjust_Label_Display_to_Zoom1()
        ' A missing map, a zero zoom or any exception while reading them ends the method without
        ' touching square visibility.
        Try
            If DORVANEXMap Is Nothing Then Exit Sub
            If Class1.NZ(DORVANEXMap.Zoom, 0) = 0 Then Exit Sub
        Catch ex As Exception
            Exit Sub

        End Try
        If Ckbx_OUTL_SQUARES.Checked = False Then
            objectsSquare.IsVisibile = False
            Exit Sub
        Else
            ' Squares show only at or above the saved label zoom. For example, with a setting of
            ' 14, zoom 13 hides them and zoom 14 shows them.
            If My.Settings.Setting_Label_Zoom <= DORVANEXMap.Zoom Then
                objectsSquare.IsVisibile = True
            Else
                objectsSquare.IsVisibile = False
            End If
        End If
    End Sub

    Private Sub btn_ReloadOutl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _AppID = EnumModB.EnumApplication.DORVANEX_PLANNER2020 Then
            Active_TACTIC_ID = NZ(BD.QueryView("select MAIN_TACTIC_ID from SETTINGS").Rows(0).Item(0), 0)
            If Active_TACTIC_ID > 0 Then
                Dim rstact As DataTable = BD.queryDataTable("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Active_TACTIC_ID)
                If rstact.Rows.Count > 0 Then
                    TS_TXT_ACTIVE_CASE.Text = rstact.Rows(0).Item(0)
                Else
                    TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                End If
                Visualize_Markers(Active_Product, tbAutoComplete, cboOutlets, Me.ImageList1, , Utilities.Active_TACTIC_ID)
            Else
                TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, Me.ImageList1)

            End If
        Else
            Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, Me.ImageList1)
        End If

        ' Unlike startup, a reload skips the boundary test and returns the map to Prev_Center.
        DORVANEXMap.Position = Prev_Center

    End Sub

    Private Sub TS_btn_ReloadTraffic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The old traffic is cleared and repainted away before Load_or_Display_Traffic runs.
        Traffic_Overlay.Clear()
        DORVANEXMap.Refresh()
        Load_or_Display_Traffic()

    End Sub

    Private Sub TS_RELOAD_DEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Demographics_Overlay.Markers.Clear()
        Demographics_Overlay_areas.Polygons.Clear()
        ' With Active_TACTIC_ID 5 the filter reads " Where (Tactic_ID=5) or (TACTIC_ID=0)", so
        ' tactic 0 rows load alongside the active tactic's.
        Load_or_Display_Demographic(" Where (Tactic_ID=" & Active_TACTIC_ID & ") or (TACTIC_ID=0)")
    End Sub

End Class
