Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports System.Runtime.Serialization.Formatters.Binary
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Text
Imports Syncfusion.XlsIO
Imports System.Collections.Generic
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.Windows.Forms.Grid
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Data
Imports Syncfusion.Windows.Forms

Partial Public Class frmDORVANEXMain
    Inherits Global.Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Each click adds another copy of this outline to the polygons overlay, and this handler
    ''' removes none. The outline is built from the shared pointsBoundary list with a blue fill at
    ''' alpha 40 out of 255 and a 10-pixel black stroke. Its name and tag are both "Boundary".
    ''' Refresh makes the map redraw so the new polygon shows at once.
    ''' </summary>
    Private Sub ToolStripButton3_Click_3(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Dim Myroute As New GMapPolygon(pointsBoundary, "polygon") With {
            .Fill = (New SolidBrush(Color.FromArgb(40, Color.Blue))),
            .Name = "Boundary",
            .Tag = "Boundary",
            .Stroke = (New Pen(Color.Black, 10)),
            .IsHitTestVisible = True
            }

        polygons.Polygons.Add(Myroute)
        DORVANEXMap.Refresh()
    End Sub

    Private Sub TS_BTN_CREATE_BUFFER_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TS_BTN_CREATE_BUFFER.Click

        ' The boundary form gets the map through ini_ before it is shown. TopMost is set after
        ' Show, so the form only stays above the others from that point on.
        With New Frm_Create_HiWay_Boundary
            .ini_(DORVANEXMap)
            .Show()
            .TopMost = True

        End With


    End Sub

    Private Sub TS_BTN_HIWAY_RPT1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TS_BTN_HIWAY_RPT1.Click

        Dim myHighway As New frmHighway
        Dim mydatatable As DataTable
        Dim positions(2) As Integer
        mydatatable = BD.queryDataTable("Select * From HIGHWAY_OUTL")
        ' ini_ receives a three-element array (indexes 0 to 2) whose values are all 0, plus the
        ' value 1.
        With myHighway
            .ini_(positions, 1)
            .Show()

        End With
    End Sub

    Private Sub DataEntryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DataEntryToolStripMenuItem.Click
        With New Frm_Traffic_Entry
            .Show()
        End With
    End Sub

    Private Sub GenerateHeatmapPointsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GenerateHeatmapPointsToolStripMenuItem.Click
        Create_Heatmap("LOC_VOL")
    End Sub

    Private Sub LeafletToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles LeafletToolStripMenuItem.Click

        Dim leafletForm As frm_Leaflet = New frm_Leaflet()
        leafletForm.Show()
    End Sub

    Private Sub SicomXOMToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SicomXOMToolStripMenuItem.Click

        ' Markers from any earlier run are cleared first, so the map shows only the outlets found
        ' by this run.
        objectsMark.Markers.Clear()

        ' These four columns are the layout handed to Create_Custom_KML at the end. Each geocoded
        ' row fills all four.
        Dim table_1 As DataTable = New DataTable()
        With table_1
            .Columns.Add("Label1", GetType(System.String))
            .Columns.Add("Label2", GetType(System.String))
            .Columns.Add("LATY_NUM", GetType(System.Double))
            .Columns.Add("LONX_NUM", GetType(System.Double))
        End With

        Dim query As String = "select * From sicom_2018 Where sicom_2018.MAYORISTA_QUE_LE_ABASTECE Like '%PETROMIL%'"
        ' The user may edit the query. The loop below reads DIRECCION, CIUDAD, DEPARTAMENTO,
        ' RAZON_SOCIAL_OPERADOR, NOMBRE_DEL_ESTABLECIMIENTO and sicom_dorvanex_id by name, so an
        ' edited query must still return those columns.
        Dim myquery As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Choose Items to create KML with via the query below:" & vbCrLf & "Must include Label1, Label2, LONX_NUM, LATY_NUM, Brand ", query)
        Dim sicom_tbl As DataTable = BD.QueryView(myquery)
        Dim myrow As DataRow

        For i As Integer = 0 To sicom_tbl.Rows.Count - 1

            ' The address is street, city and department joined by spaces with " Colombia"
            ' appended. That full string is sent to the geocoder and also used in the tooltip.
            Dim direccion As String = sicom_tbl.Rows(i)("DIRECCION") & " " & sicom_tbl.Rows(i)("CIUDAD") & " " & sicom_tbl.Rows(i)("DEPARTAMENTO") & " Colombia"
            Dim p As New PointLatLng
            p = Geocode.Geocode_with_Here(direccion)

            ' A returned latitude of exactly 0 is treated as a failed lookup. Such a row gets no
            ' marker, no KML row and no database update.
            If p.Lat <> 0 Then

                Dim marker As GMarkerGoogle = New GMarkerGoogle(p, GMarkerGoogleType.green)
                marker.ToolTipText = sicom_tbl.Rows(i)("RAZON_SOCIAL_OPERADOR") & vbCrLf & direccion
                objectsMark.Markers.Add(marker)

                myrow = table_1.NewRow

                myrow("Label1") = sicom_tbl.Rows(i)("RAZON_SOCIAL_OPERADOR") & vbCrLf & sicom_tbl.Rows(i)("NOMBRE_DEL_ESTABLECIMIENTO")
                myrow("Label2") = sicom_tbl.Rows(i)("DIRECCION") & " " & sicom_tbl.Rows(i)("CIUDAD") & " " & sicom_tbl.Rows(i)("DEPARTAMENTO")
                myrow("LATY_NUM") = p.Lat
                myrow("LONX_NUM") = p.Lng
                table_1.Rows.Add(myrow)

                ' The coordinates are formatted with the invariant culture so the SQL always gets
                ' a point as decimal separator, e.g. 4.6 rather than "4,6". The row is matched by
                ' its sicom_dorvanex_id.
                BD.QueryUpdate("Update sicom_2018 Set LATY_NUM=" & p.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", LONX_NUM=" & p.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where sicom_dorvanex_id=" & sicom_tbl.Rows(i)("sicom_dorvanex_id"))

            End If
        Next

        ' The KML holds only the rows that geocoded, in query order.
        KML_Handling.Create_Custom_KML(table_1, True)
    End Sub


    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        With New frmLayerSettings
            .INI(DORVANEXMap)
            .ShowDialog()
        End With

    End Sub

    ''' <summary>
    ''' The isochrone is centred on the current map position. TA_Distance is converted to metres:
    ''' "KM" multiplies by 1000, and any other unit is taken as miles, so 5 miles gives 5 × 1.609344
    ''' × 1000 = 8046.72 m. A failure anywhere in the Try block is shown as a message, and then no
    ''' polygon is added.
    ''' </summary>
    Private Sub ToolStripButton9_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click

        Try

            Dim clat As Double = DORVANEXMap.Position.Lat
            Dim [clng] As Double = DORVANEXMap.Position.Lng
            ' A transparency of 0 or less falls back to an alpha of 50, and the colour comes from
            ' TA_COLOR.
            Dim myroute As GMapPolygon = New GMapPolygon(Isochrone.Generate_Isocrone(clat, [clng], If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance * 1000, My.Settings.TA_Distance * 1.609344 * 1000)), "polygons") With {
                .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR)),
                .Name = "Isoline",
                .Stroke = New Pen(Color.Green, 3),
                .IsHitTestVisible = True
            }

            Dim tip As MarkerTooltipMode = MarkerTooltipMode.Always
            polygons.Polygons.Add(myroute)
            DORVANEXMap.Refresh()

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub PgPeruToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgPeruToolStripMenuItem.Click

        ' Only the LAGAS and NAGAS models open this page. The outlet id is the text before the
        ' first "/" in the outlet box, e.g. "1042/Station" gives 1042. Val returns 0 when that
        ' part is not numeric.
        If Model = "LAGAS" Or Model = "NAGAS" Then


            Dim ident As String() = cboOutlets.Text.Split("/")
            With New frmOnePagePeru
                .iniID(Val(ident(0)))
                .Show()
            End With
        End If
    End Sub

    Private Sub PgParaguayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgParaguayToolStripMenuItem.Click

        If Model = "LAGAS" Or Model = "NAGAS" Then


            Dim ident As String() = cboOutlets.Text.Split("/")
            With New frm1P_Paraguay
                .iniID(Val(ident(0)))
                .Show()
            End With
        End If

    End Sub

    Private Sub SwitchToolStripButton4_Click(sender As Object, e As EventArgs) Handles SwitchToolStripButton4.Click

        ' Before the forms close, the switching flag is set and the tactic is reset to 0, the base
        ' case. The loop runs from the last index down because each Close removes a form from
        ' OpenForms, and a forward loop would shift the indexes and skip forms. This form,
        ' FrmStart and DORVANEXAboutBox are kept, and this form then closes itself last.
        swtiching_markets = True
        Active_TACTIC_ID = 0
        For i As Integer = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms.Item(i) IsNot Me And My.Application.OpenForms.Item(i).Name <> "FrmStart" And My.Application.OpenForms.Item(i).Name <> "DORVANEXAboutBox" Then My.Application.OpenForms.Item(i).Close()
        Next
        Me.Close()


    End Sub

    Private Sub DrawPoliesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DrawPoliesToolStripMenuItem.Click

        Draw_Polies(DORVANEXMap, "D_Estratos2", "Coords", "Localidad")

    End Sub

    Private Sub MatchIncomeBogotaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MatchIncomeBogotaToolStripMenuItem.Click


        ' The user is asked for an area id only while AREA_ID is 0. The answer is kept for later
        ' calls.
        If AREA_ID = 0 Then AREA_ID = InputBox("area id?")

        ' The selected rectangle becomes a closed WKT ring with latitude written first in each
        ' pair, to match point(Lat, Lon). For example, Lat 4.7, Lng -74.1, HeightLat 0.1 and
        ' WidthLng 0.2 give 4.7 -74.1, 4.6 -74.1, 4.6 -73.9, 4.7 -73.9, 4.7 -74.1. Only rows of
        ' this area inside that ring are deleted.
        Dim queryA = ("delete from AREAS_COORDINATES  where  ST_CONTAINS((  ST_PolygonFromText('POLYGON((" & Double.Parse(DORVANEXMap.SelectedArea.Lat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng) & "," & Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng) & "," & Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng) & "," & Double.Parse(DORVANEXMap.SelectedArea.Lat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng) & "," & Double.Parse(DORVANEXMap.SelectedArea.Lat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng) & "))')    ), point( Lat, Lon)) and Area_id=" & AREA_ID)
        BD.ExecuteQuerytAlter(queryA)

    End Sub

    Private Sub TS_LBL_STATUS_TextChanged(sender As Object, e As EventArgs) Handles TS_LBL_STATUS.TextChanged
        ' Clearing the status text also clears Polygon_Enter_id. Any non-empty text leaves it as
        ' it is.
        If Me.TS_LBL_STATUS.Text.Length = 0 Then Polygon_Enter_id = ""
    End Sub

    Private Sub FromPOITToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FromPOITToolStripMenuItem.Click

        ' The file name is appended directly to the folder setting, so that setting must end with
        ' a path separator. FileMode.Create overwrites any earlier file with the same market name.
        Dim fs As New FileStream(My.Settings.SettingPermissFolder & Market_Name & "_Custom_kml.kml", FileMode.Create, FileAccess.Write)
        Dim kmlfile As New StreamWriter(fs, System.Text.Encoding.UTF8)
        ' Finally closes the writer even when the query fails. The error still propagates, though,
        ' so the closing message is skipped.
        Try

        ' The header declares four styles, and each placemark written below refers to My_Style.
        Dim kml As String = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCrLf & "  <Document>  " & vbCrLf & "  <name>DORVANEX Import</name>" & vbCrLf & "  <Style id=""My_Style"">" & vbCrLf & "  <IconStyle> <Icon> <href>http://markers.example/LogoMarkers/ball.png</href> </Icon></IconStyle>" & vbCrLf & "  </Style>" & vbCrLf & "    <Style id=""polystyle"">    " & vbCrLf & "      <LineStyle>   " & vbCrLf & "        <color>ff7faaff</color>" & vbCrLf & "      </LineStyle>" & vbCrLf & "      <PolyStyle>   " & vbCrLf & "        <fill>0</fill>" & vbCrLf & "      </PolyStyle>" & vbCrLf & "    </Style>" & vbCrLf & "    <Style id=""textstyle"">" & vbCrLf & "        <IconStyle>" & vbCrLf & "          <Icon></Icon>" & vbCrLf & "        </IconStyle>" & vbCrLf & "        <LabelStyle>" & vbCrLf & "          <color>ff0000ff</color>" & vbCrLf & "        </LabelStyle>" & vbCrLf & "    </Style>" & vbCrLf & "    <Style id=""pointstyle"">" & vbCrLf & "        <LabelStyle>" & vbCrLf & "          <color>ff00ff00</color>" & vbCrLf & "        </LabelStyle>" & vbCrLf & "    </Style>" & vbCrLf & "  <Folder>" & vbCrLf & "  <name>Layer STORES</name>"
        kmlfile.WriteLine(kml)

        Dim query As String = "Select OUTL_ID, OUTL_NAME,  LONX_NUM, LATY_NUM  From OUTL_POI"
        ' An edited query must keep the name as its second column and still return lonx_num and
        ' laty_num, because the loop reads them by those positions and names.
        Dim myquery As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input query:", query)
        Dim tbl_outl As DataTable = BD.QueryView(myquery)
        For Each row In tbl_outl.Rows

            ' A bare "&" is not valid in XML text, so it is replaced with "and". KML coordinates
            ' are written longitude first, then latitude, then altitude 0.
            kml = "     <Placemark>" & vbCrLf & "     <name>" & row(1).ToString.Replace("&", "and") & "        </name>" & vbCrLf & "   <styleUrl> #My_Style</styleUrl>" & vbCrLf & "     <Point>" & vbCrLf & "       <coordinates>" & row("lonx_num") & "," & row("laty_num") & ",0</coordinates>" & vbCrLf & "     </Point>" & vbCrLf & "   </Placemark>"
            kmlfile.WriteLine(kml)
        Next
        kml = "</Folder>" & vbCr & "  </Document>" & vbCr & "  </kml>"
        kmlfile.WriteLine(kml)
        Finally
        kmlfile.Close()
        End Try

        MsgBox("finished creating KML...")

    End Sub

    Private Sub TemplatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemplatesToolStripMenuItem.Click


        Dim x As New FrmTemplates

        x.ShowDialog()

    End Sub

    Private Sub PgSinGNVPRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgSinGNVPRToolStripMenuItem.Click

        If Model = "LAGAS" Or Model = "NAGAS" Then


            Dim ident As String() = cboOutlets.Text.Split("/")
            With New frm1P_SinGNV_PR
                .iniID(Val(ident(0)))
                .Show()
            End With
        End If
    End Sub

    Private Sub TSB_LOCATION_INFO_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_LOCATION_INFO.CheckedChanged

        ' Turning location info on turns off the new-outlet and get-POI buttons. Turning it off
        ' changes nothing.
        If TSB_LOCATION_INFO.Checked Then
            TSB_NewOutlet.Checked = False
            TSB_GETPOI.Checked = False

        End If

    End Sub

    Private Sub ToolStripButton16_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton16.Click

        Cursor = Cursors.WaitCursor
        ' The old demographic polygons are cleared before the new set is drawn. A visible legend
        ' form is closed, and a new one owned by this form is shown whether or not one existed
        ' before.
        Demographics_Overlay_areas.Polygons.Clear()
        If frmThematicIncome Is Nothing Then
            Dim newfrmThematicIncome As New frmThematicIncome
            newfrmThematicIncome.Show(Me)
        Else
            If frmThematicIncome.Visible Then
                frmThematicIncome.Close()

            End If

            Dim neWfrm As New frmThematicIncome
            neWfrm.Show(Me)
        End If


        Display_DEMOG_AREAS(NewCenter, DORVANEXMap, TS_ProgressBar1)
        Cursor = Cursors.Default

    End Sub

    Private Sub SaveRibbonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveRibbonToolStripMenuItem.Click
        ' The ribbon layout is saved to Ribbon.xml in the current working directory, and Chr(92)
        ' is the backslash. PersistNow writes the file straight away.
        Dim state As Global.Syncfusion.Runtime.Serialization.AppStateSerializer = New Global.Syncfusion.Runtime.Serialization.AppStateSerializer(Global.Syncfusion.Runtime.Serialization.SerializeMode.XMLFile, Environment.CurrentDirectory & Chr(92) & "Ribbon.xml")

        RibbonControlAdv1.SaveState(state)
        state.PersistNow()
    End Sub

    Private Sub TS_btn_DrawDemog_for_blue_square_Click(sender As Object, e As EventArgs) Handles TS_btn_DrawDemog_for_blue_square.Click

        Cursor = Cursors.WaitCursor
        ' This follows the same steps as the demographics button above, but draws the areas with
        ' the blue-square routine.
        Demographics_Overlay_areas.Polygons.Clear()
        If frmThematicIncome Is Nothing Then
            Dim newfrmThematicIncome As New frmThematicIncome
            newfrmThematicIncome.Show(Me)
        Else
            If frmThematicIncome.Visible Then
                frmThematicIncome.Close()

            End If

            Dim neWfrm As New frmThematicIncome
            neWfrm.Show(Me)
        End If


        Display_DEMOG_AREAS_4_BlueSquare(NewCenter, DORVANEXMap, TS_ProgressBar1)
        Cursor = Cursors.Default

    End Sub

    Private Sub ToolStripDropDownButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDropDownButton1.Click
        With New FRM_AREAS_POLYGONS_NEW
            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With
    End Sub

    Private Sub TS_CKBX_Traffic_Visualize_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TS_CKBX_Traffic_Visualize.CheckedChanged
        ' When unchecked, every route in routesOverlay is cleared, including any that the traffic
        ' drawing did not add.
        If TS_CKBX_Traffic_Visualize.Checked Then

            Dim mytraf As New Traffic_Poly_Functions
            mytraf.DrawPolyline2(DORVANEXMap)
        Else
            routesOverlay.Routes.Clear()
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
            ' The same outlet is queried once for latitude and once for longitude. When no OUTL
            ' row matches, Rows.Item(0) throws and the Catch shows the message.
            Dim clat As Double = BD.QueryView("Select LATY_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows.Item(0).Item(0)
            Dim [clng] As Double = BD.QueryView("Select LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows.Item(0).Item(0)
            Dim myroute As GMapPolygon = New GMapPolygon(Isochrone.Generate_Isocrone(clat, [clng], If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance * 1000, My.Settings.TA_Distance * 1.609344 * 1000)), "polygons") With {
                                    .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR)),
                                    .Name = "Isoline",
                                    .Stroke = New Pen(Color.Green, 3),
                                    .IsHitTestVisible = True
                                }

            Dim tip As MarkerTooltipMode = MarkerTooltipMode.Always
            polygons.Polygons.Add(myroute)
            DORVANEXMap.Refresh()

        Catch ex As Exception

            MsgBox(ex.Message & vbCrLf)

        End Try
    End Sub

    Private Sub DemandRptToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DemandRptToolStripMenuItem.Click
        ' An outlet id with no match in OUTL (a tactic's new store is only in OUTL_TAC) gets the
        ' message that T.A. Demog. gives, not the report.
        If QueryParams("Select LATY_NUM From OUTL Where OUTL_ID=@p0", Outlet_Clicked).Rows.Count = 0 Then
            MsgBox("No coordinates found for this Outlet")
            Exit Sub
        End If
        Dim lat As Double = BD.QueryView("Select LATY_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows.Item(0).Item(0)
        Dim lng As Double = BD.QueryView("Select LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows.Item(0).Item(0)
        Dim dist As List(Of PointLatLng) = New List(Of PointLatLng)()
        ' The distance goes to metres the same way as the map-centre isochrone above.
        dist = Isochrone.Generate_Isocrone(lat, lng, If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance * 1000, My.Settings.TA_Distance * 1.609344 * 1000))

        Dim myroute As GMapPolygon = New GMapPolygon(dist, "polygons") With {
            .Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR)),
            .Name = "Isoline",
            .Stroke = New Pen(Color.Green, 3),
            .IsHitTestVisible = True
        }

        Dim tip As MarkerTooltipMode = MarkerTooltipMode.Always
        polygons.Polygons.Add(myroute)
        ' The WKT polygon lists each isochrone point as "lat lng," in invariant culture. The last
        ' character, the trailing comma, is then cut off, e.g. "4.6 -74.1,4.7 -74.0".
        Dim query_points As String = " ST_GEOMFROMTEXT('POLYGON(("

        For i As Integer = 0 To dist.Count - 1
            query_points += "" & dist(i).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & dist(i).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","

        Next
        query_points = Strings.Left(query_points, Len(query_points) - 1)
        query_points += "))')"

        ' The same containment test is passed as a where clause to load or show the demographic
        ' areas.
        Load_or_Display_Demographic(" where  ST_CONTAINS((Select" & query_points & "), point( LATY_NUM, LONX_NUM)) ;")

        ' Income is a household-weighted mean, rounded to a whole number. For example, 100
        ' households at 1000 and 300 at 2000 give (100000 + 600000) / 400 = 1750.
        Dim tbl_inside As DataTable = BD.QueryView(
            "Select " &
            " SUM(D.HSEHLD_CNT) AS HHLD," &
            " SUM(D.POPULATION_CNT) AS Pop," &
            " Round(SUM(D.MED_HH_INC_AMT*HSEHLD_CNT)/SUM(D.HSEHLD_CNT),0) " &
            " AS Inc" &
            " From D " &
            " where  ST_CONTAINS((Select" & query_points & "), point( LATY_NUM, LONX_NUM)" &
            ") ;")

        ' The status label shows households, population and income read from the single summary
        ' row.
        TS_LBL_STATUS.Text = " HHLD: " & tbl_inside.Rows.Item(0).Item(0) & " POP:   " & tbl_inside.Rows.Item(0).Item(1) & " Inc:  " & tbl_inside.Rows.Item(0).Item(2)
        TS_LBL_STATUS.Visible = True
        DORVANEXMap.Refresh()
    End Sub

    Private Sub CreateAreasFromFlujosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CreateAreasFromFlujosToolStripMenuItem.Click
        ' Territories of 0 or less are skipped. setareas runs once for each distinct territory,
        ' with the coordinate columns renamed to laty_num and lonx_num.
        Dim tbl As DataTable = BD.QueryView("select distinct TC_TERRITORY from FLUJOS where TC_TERRITORY>0")
        For i As Integer = 0 To tbl.Rows.Count - 1
            setareas("select LatiY as laty_num, LongX as lonx_num, TC_TERRITORY from FLUJOS where TC_TERRITORY= " & tbl.Rows.Item(i).Item("TC_TERRITORY"))
        Next
        MsgBox("Finished")
    End Sub
End Class
