' Event handlers for the main ribbon form that open tool forms and draw onto the shared map
' overlays held in Utilities. The isochrone handlers take a centre (the map's current position or
' the clicked outlet's stored coordinates) and a radius in metres from My.Settings, then call
' Generate_Isocrone. Each resulting polygon is added to Utilities.polygons and the map is
' refreshed. The demand report also turns that polygon into WKT text and queries the areas inside
' it. Outlet_Clicked and the TA_* settings are the state these handlers share.
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.Runtime.Serialization

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Draws the boundary from the point list already held in Utilities.pointsBoundary and adds it
    ''' to the shared polygon overlay; Refresh makes the map redraw it.
    ''' </summary>
    Private Sub ToolStripButton3_Click_3(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        '' use this event as example to create buffer (polygon)

        Dim route1 As GMap.NET.WindowsForms.GMapPolygon = New GMap.NET.WindowsForms.GMapPolygon(Utilities.pointsBoundary, "polygon") With {
            .Fill = New SolidBrush(Color.FromArgb(40, Color.Blue)),
            .Name = "Boundary",
            .Tag = "Boundary",
            .Stroke = New Pen(Color.Black, 10),
            .IsHitTestVisible = True
            }
        Utilities.polygons.Polygons.Add(route1)
        DORVANEXMap.Refresh()
    End Sub
    Private Sub TS_BTN_CREATE_BUFFER_Click(sender As Object, e As EventArgs) Handles TS_BTN_CREATE_BUFFER.Click
        ' The map is handed to the new form through ini_ before it is shown; TopMost is set only
        ' after Show.
        With New Frm_Create_HiWay_Boundary
            .ini_(DORVANEXMap)
            .Show()
            .TopMost = True
        End With
    End Sub
    Private Sub TS_BTN_HIWAY_RPT1_Click(sender As Object, e As EventArgs) Handles TS_BTN_HIWAY_RPT1.Click
        Dim dt As DataTable
        ' ar3(2) declares three elements, indices 0 to 2, all zero; it is passed with 1 to ini_.
        Dim ar3(2) As Integer
        With New frmHighway
            dt = BD.queryDataTable("Select * From HIGHWAY_OUTL")
            .ini_(ar3, 1)
            .Show()
        End With
    End Sub
    Private Sub DataEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DataEntryToolStripMenuItem.Click
        With New Frm_Traffic_Entry
            .Show()
        End With
    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles TS_SETTINGS_TRAF_DEM.Click
        ' The settings form is shown modally, so the map is not used meanwhile; a form shown with
        ' ShowDialog is not disposed on close, hence the explicit Dispose.
        With New frmLayerSettings
            .INI(DORVANEXMap)
            .ShowDialog()
            .Dispose()
        End With
    End Sub
    Private Sub ToolStripButton9_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            ' The isochrone is centred on the map's current position, not on any outlet.
            Dim LAT_For_Isochrone As Double = DORVANEXMap.Position.Lat

            Dim newloo As New GMap.NET.PointLatLng
            Dim srcds As GMap.NET.WindowsForms.GMapPolygon

            newloo = DORVANEXMap.Position
            Dim LNG_For_Isochrone As Double = newloo.Lng

            ' The third argument is TA_Distance scaled by 1000. With TA_UNIT "KM", 5 gives 5000;
            ' otherwise 5 gives 5*1.609344*1000 ≈ 8046.7.
            Dim poly As List(Of GMap.NET.PointLatLng) = Generate_Isocrone(LAT_For_Isochrone,
                                                                     LNG_For_Isochrone,
                                                                       If(My.Settings.TA_UNIT = "KM",
                                                                       My.Settings.TA_Distance * 1000,
                                                                       My.Settings.TA_Distance * 1.609344 * 1000))

            newloo.Lng = LNG_For_Isochrone

            ' Alpha falls back to 50 when TA_Transparency is 0 or less, e.g. 0 gives 50 and 120
            ' gives 120; FromArgb keeps TA_COLOR's RGB and replaces only its alpha, and a value
            ' above 255 makes it throw, which the Catch reports.
            srcds = New GMap.NET.WindowsForms.GMapPolygon(poly, "polygons") With {
                .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50,
                                                         My.Settings.TA_Transparency), My.Settings.TA_COLOR)),
                .Name = "Isoline",
                .Stroke = New Pen(Color.Green, 3),
                .IsHitTestVisible = True
             }
            ' Isolines go into the same overlay as other polygons and nothing here removes earlier
            ' ones, so repeated clicks stack them.
            Utilities.polygons.Polygons.Add(srcds)

            DORVANEXMap.Refresh()

        Catch ex As Exception
            ' Any failure, from the isochrone call or the brush, is shown as a message and no
            ' polygon is added.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PgParaguayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgParaguayToolStripMenuItem.Click
        ' The form opens only for the LAGAS or NAGAS models; for others the click does nothing.
        If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
            ' The outlet id is the text before the first "/", e.g. "123/Store" gives 123; Val
            ' returns 0 when that part is not numeric.
            Dim item() As String = cboOutlets.Text.Split("/")
            With New frm1P_Paraguay
                .iniID(Val(item(0)))
                .Show()
            End With
        End If
    End Sub

    Private Sub SwitchToolStripButton4_Click(sender As Object, e As EventArgs) Handles SwitchToolStripButton4.Click
        ' Both flags are set before any form is closed, so they already hold while the forms below
        ' close.
        Utilities.swtiching_markets = True
        Utilities.Active_TACTIC_ID = 0
        ' Walk the open forms from last to first because Close removes a form from OpenForms;
        ' going forward would skip forms or run past the end. This form, FrmStart and
        ' DORVANEXAboutBox are left open here.
        For i = My.Application.OpenForms.Count - 1 To 0 Step -1
            If Not (My.Application.OpenForms.Item(i) Is Me) And
                        My.Application.OpenForms.Item(i).Name <> "FrmStart" And
                        My.Application.OpenForms.Item(i).Name <> "DORVANEXAboutBox" Then
                '' Close all child forms of the parent.
                My.Application.OpenForms.Item(i).Close()
            End If
        Next

        ' This form is closed last, after its children.
        MyBase.Close()
    End Sub
    Private Sub DrawPoliesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DrawPoliesToolStripMenuItem.Click
        ' Table name and column names are passed to Draw_Polies as text.
        Draw_Polies(DORVANEXMap, "D_Estratos2", "Coords", "Localidad")
    End Sub
    Private Sub TS_LBL_STATUS_TextChanged(sender As Object, e As EventArgs) Handles TS_LBL_STATUS.TextChanged
        ' An emptied status label also clears Polygon_Enter_id.
        If TS_LBL_STATUS.Text.Length = 0 Then
            Polygon_Enter_id = ""
        End If
    End Sub

    Private Sub TSB_LOCATION_INFO_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_LOCATION_INFO.CheckedChanged
        ' Turning location info on unchecks the other two tools so only one map-click tool is
        ' active; turning it off changes nothing else.
        If TSB_LOCATION_INFO.Checked = True Then
            TSB_NewOutlet.Checked = False
            TSB_GETPOI.Checked = False
        End If
    End Sub
    Private Sub ToolStripButton16_Click_1(sender As Object, e As EventArgs) Handles TS_BTN_Loasd_Mkt_Dem_Areas.Click

        Cursor = Cursors.WaitCursor

        ' Old demographic areas are cleared first so they are not drawn under the newly loaded
        ' ones.
        Utilities.Demographics_Overlay_areas.Polygons.Clear()

        ' Both branches end with a fresh frmThematicIncome owned by this form; a visible one is
        ' closed first, so only one stays open.
        If frmThematicIncome Is Nothing Then

            With New frmThematicIncome
                .Show(Me)
            End With
        Else
            If frmThematicIncome.Visible Then frmThematicIncome.Close()

            With New frmThematicIncome
                .Show(Me)
            End With
        End If

        ' Areas are loaded around NewCenter, and progress shows on TS_ProgressBar1.
        Display_DEMOG_AREAS(NewCenter, DORVANEXMap, TS_ProgressBar1)   'drag and load

        Cursor = Cursors.Default
    End Sub
    Private Sub TS_btn_DrawDemog_for_blue_square_Click(sender As Object, e As EventArgs) Handles TS_btn_DrawDemog_for_blue_square.Click
        Cursor = Cursors.WaitCursor

        Utilities.Demographics_Overlay_areas.Polygons.Clear()

        If frmThematicIncome Is Nothing Then

            With New frmThematicIncome
                .Show(Me)
            End With
        Else
            If frmThematicIncome.Visible Then frmThematicIncome.Close()

            With New frmThematicIncome
                .Show(Me)
            End With
        End If

        ' Same steps as the market-areas button, but the areas come from
        ' Display_DEMOG_AREAS_4_BlueSquare.
        Display_DEMOG_AREAS_4_BlueSquare(NewCenter, DORVANEXMap, TS_ProgressBar1)

        Cursor = Cursors.Default
    End Sub
    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.Click
        With New FRM_AREAS_POLYGONS_NEW
            ' The polygon form receives the map, this form and photoList, and is owned by this
            ' form.
            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With
    End Sub
    Private Sub TS_CKBX_Traffic_Visualize_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_Traffic_Visualize.CheckedChanged
        ' Checking draws traffic polylines; unchecking clears the whole routes overlay, including
        ' any other routes in it.
        If TS_CKBX_Traffic_Visualize.Checked = True Then
            With New Traffic_Poly_Functions
                Call .DrawPolyline2(DORVANEXMap)
            End With
        Else
            Utilities.routesOverlay.Routes.Clear()
        End If
    End Sub
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles TS_btn_Traf_Them_Create.Click

        With New Frm_Traaffic_Theme
            .INI(DORVANEXMap)
            .Show()
        End With

    End Sub
    Private Sub IsochroneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IsochroneToolStripMenuItem.Click
        Try
            ' Latitude and longitude come from two separate queries on the same outlet id; with no
            ' matching row, Rows(0) throws and the Catch shows the message.
            Dim outlet_location_latitude As Double = BD.QueryView("Select LATY_NUM From OUTL Where OUTL_ID=" & Val(Outlet_Clicked)).Rows(0).Item(0)
            Dim Outlet_location_Longitude As Double = BD.QueryView("Select LONX_NUM From OUTL Where OUTL_ID=" & Val(Outlet_Clicked)).Rows(0).Item(0)

            ' Same radius and styling rules as the map-centre isochrone, but centred on the
            ' outlet.
            Dim srcds = New GMap.NET.WindowsForms.GMapPolygon(Generate_Isocrone(outlet_location_latitude, Outlet_location_Longitude,
                                                               If(My.Settings.TA_UNIT = "KM",
                                                                  My.Settings.TA_Distance * 1000,
                                                                  My.Settings.TA_Distance * 1.609344 * 1000)),
                                                                 "polygons") With {
                .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50,
                                                         My.Settings.TA_Transparency), My.Settings.TA_COLOR)),
                .Name = "Isoline",
                .Stroke = New Pen(Color.Green, 3),
                .IsHitTestVisible = True
             }

            Utilities.polygons.Polygons.Add(srcds)
            DORVANEXMap.Refresh()

        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine)
        End Try
    End Sub
    Private Sub DemandRptToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DemandRptToolStripMenuItem.Click
        ' An outlet id with no match in OUTL (a tactic's new store is only in OUTL_TAC) gets the
        ' message that T.A. Demog. gives, not the report.
        If QueryParams("Select LATY_NUM From OUTL Where OUTL_ID=@p0", Val(Outlet_Clicked)).Rows.Count = 0 Then
            MsgBox("No coordinates found for this Outlet")
            Exit Sub
        End If
        Dim outlet_location_latitude As Double = BD.QueryView("Select LATY_NUM From OUTL Where OUTL_ID=" & Val(Outlet_Clicked)).Rows(0).Item(0)
        Dim Outlet_location_Longitude As Double = BD.QueryView("Select LONX_NUM From OUTL Where OUTL_ID=" & Val(Outlet_Clicked)).Rows(0).Item(0)
        Dim poly As New List(Of GMap.NET.PointLatLng)
        Dim out_gmap_poly As GMap.NET.WindowsForms.GMapPolygon

        poly = Generate_Isocrone(outlet_location_latitude, Outlet_location_Longitude,
                                If(My.Settings.TA_UNIT = "KM",
                                    My.Settings.TA_Distance * 1000,
                                    My.Settings.TA_Distance * 1.609344 * 1000))

        ' No Name is set here; it is filled from the query totals once they are known.
        out_gmap_poly = New GMap.NET.WindowsForms.GMapPolygon(poly, "polygons") With {
            .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50,
                                                     My.Settings.TA_Transparency), My.Settings.TA_COLOR)),
            .Stroke = New Pen(Color.Green, 3),
            .IsHitTestVisible = True
        }

        ' Builds WKT for the polygon, each vertex as "lat lng," with invariant culture so "." is
        ' the decimal separator in any locale; e.g. (1.5,2.5),(3,4) gives "
        ' ST_GEOMFROMTEXT('POLYGON((1.5 2.5,3 4))')". Latitude comes first to match
        ' point(LATY_NUM, LONX_NUM).
        Dim q20 As String = " ST_GEOMFROMTEXT('POLYGON(("
        For i = 0 To poly.Count - 1
            q20 += poly(i).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & poly(i).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
        Next i
        ' Left drops the last character, which is the trailing comma after the final vertex.
        q20 = Strings.Left(q20, Len(q20) - 1)
        q20 += "))')"

        ' The same containment test is passed as a WHERE clause, limited to the active tactic or
        ' tactic 0.
        Load_or_Display_Demographic(
            " where  ST_CONTAINS((Select" & q20 & "), point( LATY_NUM, LONX_NUM)) and (Tactic_ID=" &
            Utilities.Active_TACTIC_ID & " or (TACTIC_ID=0));")

        ' Households and population are summed; income is the household-weighted mean of median
        ' income, rounded to whole units; e.g. 100 households at 50000 and 300 at 30000 give
        ' 14,000,000/400 = 35000. Unlike the call above, this query has no tactic filter.
        Dim dt As DataTable =
                BD.QueryView(
                    "Select  SUM(D.HSEHLD_CNT) As HHLD, SUM(D.POPULATION_CNT) As Pop, Round(SUM(D.MED_HH_INC_AMT*HSEHLD_CNT)/SUM(D.HSEHLD_CNT),0)  As Inc From D " &
                    " where  ST_CONTAINS((Select" & q20 & "), point( LATY_NUM, LONX_NUM)) ;")
        ' The totals are kept in the polygon's Name as text, e.g. " HHLD: 400 POP:   1200 Inc:
        ' 35000".
        out_gmap_poly.Name = " HHLD: " & dt.Rows(0)(0) & " POP:   " & dt.Rows(0)(1) & " Inc:  " & dt.Rows(0)(2)
        Utilities.polygons.Polygons.Add(out_gmap_poly)
        DORVANEXMap.Refresh()
    End Sub
End Class
