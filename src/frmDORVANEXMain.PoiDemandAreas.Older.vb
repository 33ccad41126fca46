' Gathers points of interest over a grid laid on the selected map area, draws outlet and
' themed-square layers, and fills in demographic values in table D. The POI handler splits the
' ALT-selected rectangle into cells, asks a finder for results around each cell centre, adds
' markers and inserts rows into OUTL_POI. The square-theme handler maps the combo choice to a
' column and colours outlets by bands built by Create_DORVANEX_RANGO, then opens a legend form.
' The two demographic handlers update D through BD, one from a nearby average and one from a
' factors row plus randomness. Every numeric value that goes into SQL is written with invariant
' formatting, through ToSqlNumber or Str.
Imports ZALLALIA.MYBCG
Imports ZALLALIA.MYBCG.NET
Imports System.Linq
Imports System.Data
Imports System
Imports GMap
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports ZALLALIA.MYBCG.Class1
Imports MySql.Data.MySqlClient

Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm


    ''' <summary>
    ''' Asks three things first: whether the area is a city (default answer No), which city name to
    ''' store in the CITY column, and whether to use the Here provider. Nothing happens on the map
    ''' until an area is selected.
    ''' </summary>
    Private Sub TS_btN_POI_Click(sender As Object, e As EventArgs) Handles TS_btn_POI.Click
        Dim EsCiudad As Boolean = False
        Dim Resp As MsgBoxResult
        Resp = MsgBox("es ciudad? " & Outlet_Clicked, vbYesNo + vbDefaultButton2, " concentracion de POI ")
        If Resp = vbYes Then
            EsCiudad = True
        End If
        ' InputBox returns an empty string on Cancel, so an empty CITY value is stored in that
        ' case.
        Dim WhichCity As String = InputBox("wich City?")

        Dim Provider_from_Here As Boolean = False
        Resp = MsgBox("Here?", vbYesNo + vbDefaultButton2, " Proveedor ")
        If Resp = vbYes Then
            Provider_from_Here = True
        End If


        Dim r As RectLatLng? = DORVANEXMap.SelectedArea
        Dim dtPOIF As DataTable = Nothing
        Dim width_In_Meters As Double
        Dim height_In_Meters As Double
        Dim Columnas As Integer
        Dim Filas As Integer
        If r.Value.IsEmpty Then
            MessageBox.Show("Select desired map area by holding ALT", "GMap.NET", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            TS_ProgressBar1.Visible = True
            ' Width is measured along the top edge's latitude and height along the left edge's
            ' longitude, both from the top-left corner.
            width_In_Meters = Distance(DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat, DORVANEXMap.SelectedArea.LocationRightBottom.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat)
            height_In_Meters = Distance(DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat, DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationRightBottom.Lat)

            If EsCiudad Then
                ' Assigning a Double to an Integer rounds, so the added 0.5 moves the result up.
                ' Example: a width of 20 in the city branch gives 20/3+0.5 = 7.17, which becomes 7
                ' columns. A height of 20 gives 20/6+0.5 = 3.83, which becomes 4 rows.
                Columnas = width_In_Meters / 3 + 0.5 'Cant de kilometros / radio de POI_FINDER
                Filas = height_In_Meters / 6 + 0.5  'Cant de kilometros / radio de POI_FINDER
            Else
                Columnas = width_In_Meters / 10 + 0.5 'Cant de kilometros / radio de POI_FINDER
                Filas = height_In_Meters / 10 + 0.5  'Cant de kilometros / radio de POI_FINDER
            End If

            ' Cell size is in degrees. SelectedArea.Lat is the top edge, so centres go down from
            ' it. Example: Lng -57.7, WidthLng 0.2 and 4 columns give widthPoints 0.05, so the
            ' centres are at -57.675, -57.625 and so on.
            Dim widthPoints As Double = DORVANEXMap.SelectedArea.WidthLng / Columnas
            Dim heightPoints As Double = DORVANEXMap.SelectedArea.HeightLat / Filas
            objectsPoi.Markers.Clear()
            Dim PLACE_TYPE As String = ""
            Dim KEY_WORD As String = ""

            ' The bar's maximum equals the number of cells, and it advances once per cell, after
            ' that cell's results are stored.
            TS_ProgressBar1.Maximum = Columnas * Filas
            TS_ProgressBar1.Value = 0

            ' With the Here provider, only the keyword is sent. With Google, a pipe-separated name
            ' list chosen by Market_Name is sent, except for "Africa2017", which sends a keyword
            ' instead.
            If Provider_from_Here Then
                PLACE_TYPE = ""
                KEY_WORD = "petrol-station"
            Else
                Select Case Market_Name
                    Case "PARAGUAY"
                        PLACE_TYPE = "PETROL|GASOLINE|PUMA|PETROBRAS|BARCOS Y RODADOS|PETROPAR|Shell|PETROSUR|COPETROL|COPEG|BR|BARCOS & RODADOS|ESSO|ECOP|CORONA|COMPASA|COPESA"
                    Case "SOUTH AFRICA"
                        PLACE_TYPE = "PETROL|GASOLINE|PUMA|BP|CALTEX|TOTAL|Shell"
                    Case "GHANA"
                        PLACE_TYPE = "PETROL|GASOLINE|PUMA|BP|CALTEX|TOTAL|Shell"
                    Case "Africa2017"
                        PLACE_TYPE = ""
                        KEY_WORD = "gas_station"
                    Case Else
                        PLACE_TYPE = "ESTACION|GASOLINE|PUMA|BP|CALTEX|TOTAL|Shell"
                End Select
            End If
            Dim xPOI_ID As Integer = 0
            ' IDs continue past the table's current maximum. Because xPOI_ID is also incremented
            ' before each insert, the first new row gets ID 2 on an empty table, and
            ' Max(OUTL_ID)+2 otherwise.
            If BD.QueryView("Select Count(*) From OUTL_POI").Rows.Item(0).Item(0) = 0 Then
                xPOI_ID += 1
            Else

                xPOI_ID = BD.QueryView("Select Max(OUTL_ID) From OUTL_POI;").Rows.Item(0).Item(0) + 1
            End If

            For iColumnas = 0 To Columnas - 1
                For iFilas = 0 To Filas - 1
                    If Provider_from_Here Then
                        ' The same centre coordinate goes to the finder here and to the green cell
                        ' marker below.
                        dtPOIF = POI_FINDER.GetPOIhere(PLACE_TYPE, KEY_WORD, DORVANEXMap.SelectedArea.Lat - heightPoints / 2 - iFilas * heightPoints, DORVANEXMap.SelectedArea.Lng + widthPoints / 2 + iColumnas * widthPoints, EsCiudad)
                    Else
                        dtPOIF = POI_FINDER.GetPOIgoogle(PLACE_TYPE, KEY_WORD, DORVANEXMap.SelectedArea.Lat - heightPoints / 2 - iFilas * heightPoints, DORVANEXMap.SelectedArea.Lng + widthPoints / 2 + iColumnas * widthPoints, EsCiudad)
                    End If
                    ' A green marker is placed at each cell centre, with the tooltip "Point
                    ' column,row", so the grid that was searched stays visible.
                    Dim m12 As New GMapMarkerImage(New PointLatLng(DORVANEXMap.SelectedArea.Lat - heightPoints / 2 - iFilas * heightPoints, DORVANEXMap.SelectedArea.Lng + widthPoints / 2 + iColumnas * widthPoints), TryCast(Image.FromFile(Logos_Dir & "green.png"), Bitmap), False)
                    m12.ToolTipText = "Point " & iColumnas & "," & iFilas
                    objectsPoi.Markers.Add(m12)
                    ' Lets the form repaint the progress bar and markers between the blocking
                    ' finder calls.
                    Application.DoEvents()

                    ' The finder's table is read through its lat, lng, name and vicinity columns.
                    If dtPOIF.Rows.Count > 0 Then

                        For Each Row1 As DataRow In dtPOIF.Rows
                            Dim m1 As GMapMarkerImage
                            ' A blue needle marks Here results and a plain needle marks Google
                            ' results, so the two sources can be told apart on the map.
                            Dim iconBMP As Bitmap = TryCast(Image.FromFile(Logos_Dir & If(Provider_from_Here, "needleBlue.png", "needle.png")), Bitmap)
                            m1 = New GMapMarkerImage(New PointLatLng(Row1("lat"), (Row1("lng"))), iconBMP, False)
                            m1.ToolTipText = Row1("name")
                            objectsPoi.Markers.Add(m1)
                            xPOI_ID += 1
                            ' ID and OUTL_ID get the same value. Apostrophes are removed and the
                            ' text is escaped. With INSERT IGNORE, a row whose key already exists
                            ' is skipped without an error, but xPOI_ID still advances.
                            Dim Insert_POI As String = "INSERT IGNORE into OUTL_POI(ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM,SUBURB, CITY) " &
                                " values (" & xPOI_ID & "," & xPOI_ID & ",'" & MySqlHelper.EscapeString(Row1("name").Replace("'", "")) & "'," & ToSqlNumber(Row1("lat")) & "," & ToSqlNumber(Row1("lng")) & ",'" & MySqlHelper.EscapeString(Row1("vicinity").Replace("'", "")) & "','" & MySqlHelper.EscapeString(If(WhichCity, "")) & "');"

                            BD.QueryInsert(Insert_POI)
                        Next
                    End If
                    TS_ProgressBar1.Value += 1
                Next
            Next


            TS_ProgressBar1.Visible = False

            MsgBox("Done")

        End If


    End Sub

    ''' <summary>
    ''' The "R" round-trip format with the invariant culture always writes a dot decimal, e.g. 25.3,
    ''' whatever the machine's locale. A comma decimal would add an extra value to the SQL VALUES
    ''' list.
    ''' </summary>
    Private Shared Function ToSqlNumber(value As Object) As String
        Return Convert.ToDouble(value, System.Globalization.CultureInfo.InvariantCulture).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Loads every outlet from hkdoNE2015.OUTL into the temporary overlay. The column names depend
    ''' on Active_Product; for example, product 3 reads p3_br_name, p3_offr_ans and p3_vol.
    ''' </summary>
    Private Sub LoadTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadTableToolStripMenuItem.Click
        ' The overlay is added only once, and its markers are cleared, so repeated clicks replace
        ' the layer instead of stacking it.
        If Not DORVANEXMap.Overlays.Contains(TMP_LAYER_Overlay) Then DORVANEXMap.Overlays.Add(TMP_LAYER_Overlay)
        TMP_LAYER_Overlay.Markers.Clear()
        Dim dt As DataTable = BD.queryDataTable("Select outl_id, Concat(outl_id,' / ',outl_name) as Name, outl_name, p" & Active_Product & "_br_name,TYPE_OF_OPERATION, p" & Active_Product & "_offr_ans, p" & Active_Product & "_vol,  laty_num ,lonx_num From hkdoNE2015.OUTL Order by outl_id;")
        Dim myDORVANEX_HML As String = Logos_Dir & "yellow_small.png"
        ' One bitmap is loaded once and shared by every outlet marker.
        Dim icoDORVANEX As Bitmap = TryCast(Image.FromFile(myDORVANEX_HML), Bitmap)


        For iCor As Integer = 0 To dt.Rows.Count - 1
            Dim Row1 As DataRow = dt.Rows(iCor)
            Dim icoTpm_Layer As New GMapMarkerImage(New PointLatLng(Row1("LATY_NUM"), (Row1("LONX_NUM"))), icoDORVANEX, False)
            With icoTpm_Layer
                .Size = New Size(19, 19)
                .IsVisible = True
                ' The tag holds the prefix TMP_LAYER and the outlet ID, separated by a pipe.
                .Tag = "TMP_LAYER|" & Row1("OUTL_ID")
                .ToolTip = New GMapRoundedToolTip(icoTpm_Layer)
                .ToolTipMode = MarkerTooltipMode.OnMouseOver
                ' The tooltip has two lines: "id / name", then the brand name for the active
                ' product.
                .ToolTipText = Row1("Name") & vbCrLf & Row1("P" & Active_Product & "_BR_NAME")
                .ToolTip.Fill = Brushes.WhiteSmoke
            End With
            TMP_LAYER_Overlay.Markers.Add(icoTpm_Layer)
        Next

    End Sub

    ''' <summary>
    ''' Works only when the map zoom is at least Setting_Label_Zoom and an entry is chosen. The
    ''' combo's entry order must match DORVANEX_VARS, whose second entry depends on
    ''' Active_TACTIC_ID.
    ''' </summary>
    Private Sub cbo_Square_vars_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Square_vars.SelectedIndexChanged

        Dim DORVANEX_VARS() As String = {"Type_Of_Operation", If(Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE"), "LOC_VOL", "OPER_SCR", "AREA_SCR", "PRICE_SCR", "MERCH_SCR", "GAS_ATTD_GRD1_PRICE", "GAS_ATTD_GRD2_PRICE", "GAS_SELF_GRD1_PRICE", "GAS_SELF_GRD2_PRICE"}
        Dim tmpColor As Color
        If My.Settings.Setting_Label_Zoom <= DORVANEXMap.Zoom Then

            If Not cbo_Square_vars.SelectedIndex = -1 Then
                ' Fills DORVANEX_RANGO for the chosen column. Entries 1 to 4 are read below as
                ' falling thresholds, with entry 1 the highest.
                Create_DORVANEX_RANGO(DORVANEX_VARS(cbo_Square_vars.SelectedIndex))
                Dim varDORVANEX As String = DORVANEX_VARS(cbo_Square_vars.SelectedIndex)
                ' The join adds the four price columns from OUTL to the VVSR_TAC rows for
                ' New_Tactic_id and the active product.
                Dim ssql1 As String = "Select VVSR_TAC.*, OUTL.GAS_ATTD_GRD1_PRICE, OUTL.GAS_ATTD_GRD2_PRICE, GAS_SELF_GRD1_PRICE, GAS_SELF_GRD2_PRICE  From VVSR_TAC Inner Join OUTL on VVSR_TAC.OUTL_ID=OUTL.OUTL_ID  Where VVSR_TAC.TACTIC_ID = " & New_Tactic_id & " And VVSR_TAC.Ref_Prod = " & Active_Product
                Dim rr_dorvanex As DataTable = queryDataTable(ssql1)
                Dim VarOut As String = ""
                Try
                    objectsSquare.Markers.Clear()
                    For Each row As DataRow In rr_dorvanex.Rows
                        ' Only outlets with a positive CALC_VOL are drawn. NZ treats a null value
                        ' as 0.
                        If row("CALC_VOL") > 0 Then
                            ' Example with thresholds 1000, 500, 200, 100 for entries 1 to 4: 50
                            ' is Blue, 150 Green, 350 Yellow, 700 Orange and 1200 Red. Black is
                            ' reached only when no band matches.
                            If NZ(row(varDORVANEX), 0) < DORVANEX_RANGO(4) Then
                                tmpColor = Color.Blue
                            ElseIf NZ(row(varDORVANEX), 0) >= DORVANEX_RANGO(4) And NZ(row(varDORVANEX), 0) < DORVANEX_RANGO(3) Then
                                tmpColor = Color.Green
                            ElseIf NZ(row(varDORVANEX), 0) >= DORVANEX_RANGO(3) And NZ(row(varDORVANEX), 0) < DORVANEX_RANGO(2) Then
                                tmpColor = Color.Yellow
                            ElseIf NZ(row(varDORVANEX), 0) >= DORVANEX_RANGO(2) And NZ(row(varDORVANEX), 0) < DORVANEX_RANGO(1) Then
                                tmpColor = Color.Orange
                            ElseIf NZ(row(varDORVANEX), 0) >= DORVANEX_RANGO(1) Then
                                tmpColor = Color.Red
                            Else
                                tmpColor = Color.Black
                            End If
                            ' Keeps the current outlet ID so that the error message names the row
                            ' that failed.
                            VarOut = row.Item("OUTL_ID").ToString

                            ' The label is "id / value" and the second text is CALC_VOL, both
                            ' formatted "#,###": 12345.6 shows as "12,346", and 0 shows as an
                            ' empty string.
                            Outlet_Square_Theme(New PointLatLng(NZ(row.Item("LATY_NUM"), 0), NZ(row.Item("LONX_NUM"), 0)), "", tmpColor, row.Item("OUTL_ID").ToString & " / " & Format(NZ(row(DORVANEX_VARS(cbo_Square_vars.SelectedIndex)), 0), "#,###"), Format(CDbl(row.Item("CALC_VOL")), "#,###"), 23, 0)
                            TS_LATLON_TXT.Text = "     Square var= " & DORVANEX_VARS(cbo_Square_vars.SelectedIndex) & "   "
                            TS_LATLON_TXT.Visible = True
                        End If
                    Next
                Catch ex As Exception
                    ' An exception ends the loop, and the squares already drawn stay on the map.
                    MsgBox("Outlet: " & VarOut & " " & ex.Message)

                End Try
                objectsSquare.IsVisibile = True
                objects.IsVisibile = True
                'Show the list of colors
                If frmThematic1 Is Nothing Then

                ElseIf frmThematic1.Visible Then
                    frmThematic1.Close()
                End If

                ' A visible legend is closed first, and a fresh legend is built on each change.
                ' lbl1 shows the highest band and lbl5 the lowest.
                frmThematic1 = New frmThematic1
                frmThematic1.Text = "Theme: " & DORVANEX_VARS(cbo_Square_vars.SelectedIndex)
                frmThematic1.lbl1.Text = "> " & DORVANEX_RANGO(1)
                frmThematic1.lbl2.Text = "> " & DORVANEX_RANGO(2) & " And <= " & DORVANEX_RANGO(1)
                frmThematic1.lbl3.Text = "> " & DORVANEX_RANGO(3) & " And <= " & DORVANEX_RANGO(2)
                frmThematic1.lbl4.Text = "> " & DORVANEX_RANGO(4) & " And <= " & DORVANEX_RANGO(3)
                frmThematic1.lbl5.Text = "<= " & DORVANEX_RANGO(4)

                frmThematic1.Show()
            End If
        End If

    End Sub

    Private Sub tsAutomaticTactic_Click(sender As Object, e As EventArgs) Handles tsAutomaticTactic.Click
        ' Opens a new, non-modal form on each click.
        Dim fm As New frmAutoTactics2
        fm.Show()
    End Sub

    ''' <summary>
    ''' Estimates the area Demographic_ToEstimate from the averages of other areas with positive
    ''' income. The area's own row must exist, because its coordinates are read from row 0.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim dt As DataTable = BD.QueryView("Select LATY_NUM,LONX_NUM FROM D Where DMD_ID='" & MySqlHelper.EscapeString(If(Demographic_ToEstimate, "")) & "';")
        Dim dLaty As Double = dt.Rows(0).Item(0)
        Dim dLONy As Double = dt.Rows(0).Item(1)



        Dim dtOwn_Data As DataTable = Nothing
        ' Str always writes a dot decimal. Only rows where GETDISTANCE(...)/1.609344*1000 is below
        ' 50 are averaged, and the target area itself is excluded.
        dtOwn_Data = BD.queryDataTable("Select round(Avg(MED_HH_INC_AMT),0),round(avg(HSEHLD_CNT),0), round(avg(POpulation_CNT),0), round(avg(AUTO_CNT),0) From D Where (GETDISTANCE(" & Str(dLaty) & "," & Str(dLONy) & ",LATY_NUM,LONX_NUM)/ 1.609344*1000) < 50 and MED_HH_INC_AMT>0 and DMD_ID<>'" & MySqlHelper.EscapeString(If(Demographic_ToEstimate, "")) & "';")

        ' The averages are NULL when no neighbour qualifies. In that case the area is left
        ' unchanged.
        If IsDBNull(dtOwn_Data.Rows(0).Item(0)) Then Exit Sub
        ' Writes the four rounded averages back into the target area's row.
        BD.QueryUpdate("Update D Set MED_HH_INC_AMT=" & dtOwn_Data.Rows(0).Item(0) & ", HSEHLD_CNT=" & dtOwn_Data.Rows(0).Item(1) & ", POpulation_CNT=" & dtOwn_Data.Rows(0).Item(2) & ", AUTO_CNT=" & dtOwn_Data.Rows(0).Item(3) & " Where DMD_ID='" & MySqlHelper.EscapeString(If(Demographic_ToEstimate, "")) & "';")


    End Sub

    ''' <summary>
    ''' Builds the selection's corners in order: top-left, bottom-left, bottom-right, top-right.
    ''' Every demographic marker inside that polygon gets its D row rewritten from the single row of
    ''' D_Update_FACTORS.
    ''' </summary>
    Private Sub ChangesToRectangleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangesToRectangleToolStripMenuItem.Click
        Dim r As RectLatLng? = DORVANEXMap.SelectedArea

        If r.Value.IsEmpty Then
            MessageBox.Show("Select desired map area by holding ALT", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else

            Dim polyPoints As New List(Of PointLatLng)

            polyPoints.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            polyPoints.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
            polyPoints.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
            polyPoints.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))


            ' Indexed by the factors row's MED_HH_INC_AMT, so that value must lie between 0 and
            ' 12.
            Dim Factor_Rand(12) As Double
            Factor_Rand(0) = 0
            Factor_Rand(1) = 0.1009
            Factor_Rand(2) = 0.1266
            Factor_Rand(3) = 0.189
            Factor_Rand(4) = 0.291
            Factor_Rand(5) = 0.599
            Factor_Rand(6) = 0.93
            Factor_Rand(7) = 1.195
            Factor_Rand(8) = 1.244
            Factor_Rand(9) = 1.3
            Factor_Rand(10) = 1.4
            Factor_Rand(11) = 1.5
            Factor_Rand(12) = 1.65

            Dim AutoCnt As Single = 0
            Dim dt_dem As DataTable = BD.queryDataTable("Select MED_HH_INC_AMT, HSEHLD_CNT, POpulation_CNT, AUTO_CNT From D_Update_FACTORS; ")
            For Each marker1 As GMapMarker In Demographics_Overlay.Markers
                Dim tag1 = marker1.Tag
                If IsPointInPolygon(polyPoints, New PointLatLng(Double.Parse(marker1.Position.Lat), Double.Parse(marker1.Position.Lng))) Then


                    ' The DMD_ID is taken from the second pipe-separated field of the marker tag.
                    Dim AM_DEM() As String = tag1.ToString.Trim.Split("|")

                    ' The band depends only on the factors row, so AutoCnt is the same for every
                    ' marker. RAND() still gives each row a different count.
                    If dt_dem.Rows(0).Item("MED_HH_INC_AMT") <= 2 Then
                        AutoCnt = 1
                    ElseIf dt_dem.Rows(0).Item("MED_HH_INC_AMT") > 2 And dt_dem.Rows(0).Item("MED_HH_INC_AMT") <= 5 Then
                        AutoCnt = 3
                    ElseIf dt_dem.Rows(0).Item("MED_HH_INC_AMT") > 5 And dt_dem.Rows(0).Item("MED_HH_INC_AMT") <= 9 Then
                        AutoCnt = 4
                    ElseIf dt_dem.Rows(0).Item("MED_HH_INC_AMT") > 9 Then
                        AutoCnt = 5
                    End If

                    ' MySQL evaluates single-table SET assignments from left to right, so
                    ' HSEHLD_CNT here is the value just set. Example: MED_HH_INC_AMT 4 and
                    ' HSEHLD_CNT 100 give ROUND(3*RAND()+29.1), which is 29 to 32.
                    Dim QUERY1 As String = "Update D Set MED_HH_INC_AMT=" & dt_dem.Rows(0).Item("MED_HH_INC_AMT") & ", HSEHLD_CNT=" & dt_dem.Rows(0).Item("HSEHLD_CNT") & ", POpulation_CNT=" & dt_dem.Rows(0).Item("Population_CNT") & ", AUTO_CNT=ROUND(" & AutoCnt & "* RAND() + HSEHLD_CNT*" & ToSqlNumber(Factor_Rand(dt_dem.Rows(0).Item("MED_HH_INC_AMT"))) & ")" & " Where DMD_ID='" & MySqlHelper.EscapeString(AM_DEM(1)) & "';"
                    BD.QueryUpdate(QUERY1)
                End If

            Next

            ' This message is shown even when no marker fell inside the selection.
            MsgBox("All demand areas have been updated!")
        End If
    End Sub


End Class
