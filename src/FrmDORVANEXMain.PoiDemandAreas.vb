' Handlers on the main map form that work on the rectangle selected with ALT on DORVANEXMap and on
' the BD database helper. One handler splits the rectangle into a grid and queries POI_FINDER at
' each cell centre. It plots the cells and the hits on objectsPoi and inserts each hit into
' OUTL_POI. Another colours outlet squares on objectsSquare by value bands and opens a legend
' form. Two handlers rewrite demographics in table D: one from nearby areas, one from a factors
' table for markers inside the rectangle. EscapeSqlText and SqlNumber prepare the values spliced
' into these SQL strings.
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Newtonsoft.Json
Imports System.Drawing.Drawing2D
Imports Google
Imports System.Net.WebRequestMethods
Imports StreetView
Imports ZALLALIA.MYBCG.NET
Imports System.Windows.Forms.DataVisualization.Charting
Imports GMap.NET.WindowsForms.ToolTips
Imports Google.Maps
Imports System.Data.Common
Imports System.Data.OleDb
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Grid.Grouping
Imports System.Drawing.Imaging

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Doubles every backslash and every single quote so the text can sit inside a quoted SQL
    ''' literal, e.g. O'Hara\B becomes O''Hara\\B.
    ''' </summary>
    Private Shared Function EscapeSqlText(value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    Private Shared Function SqlNumber(value As Object) As String
        Return Convert.ToDouble(value, System.Globalization.CultureInfo.InvariantCulture).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub TS_btN_POI_Click(sender As Object, e As EventArgs) Handles TS_btn_POI.Click
        Dim esCiudad As Boolean = False
        ' The default button is No, so pressing Enter picks the sparser non-city grid.
        Dim Result = MsgBox("es ciudad? " & Outlet_Clicked, vbYesNo + vbDefaultButton2, " concentracion de POI ")
        If Result = MsgBoxResult.Yes Then
            esCiudad = True
        End If

        Dim city As String

        city = InputBox("wich City?", "")

        Dim FromHere As Boolean = False
        Result = MsgBox("Here?", vbYesNo + vbDefaultButton2, " Proveedor ")
        If Result = MsgBoxResult.Yes Then
            FromHere = True
        End If


        Dim NewBounds As RectLatLng? = DORVANEXMap.SelectedArea

        ' SelectedArea is a plain RectLatLng wrapped in a nullable, so Value always exists; an
        ' empty rectangle means no ALT selection was made.
        If NewBounds.Value.IsEmpty Then
            MessageBox.Show("Select desired map area by holding ALT", "GMap.NET", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        TS_ProgressBar1.Visible = True
        ' The button stays disabled until the loop ends, because DoEvents inside the loop could
        ' otherwise start a second run.
        TS_btn_POI.Enabled = False

        ' East-west span is measured along the top edge and north-south span along the left edge;
        ' only these two spans set the grid size below.
        Dim Distancia_EW As Double = Ole_Operations.Distance(DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat, DORVANEXMap.SelectedArea.LocationRightBottom.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat)
        Dim Distancia_NS As Double = Ole_Operations.Distance(DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationTopLeft.Lat, DORVANEXMap.SelectedArea.LocationTopLeft.Lng, DORVANEXMap.SelectedArea.LocationRightBottom.Lat)


        'Nx ,Ny son los puntos (puntadas) a dar para buscar la informacion
        Dim Nx, Ny As Integer


        'distancia entre puntadas
        If esCiudad = True Then
            ' Example: Distancia_EW 20 gives CInt(7.17) = 7 columns. A zero-width selection gives
            ' 0 and the loops below do not run.
            Nx = CInt(Distancia_EW / 3 + 0.5)
            Ny = CInt(Distancia_NS / 6 + 0.5)
        Else
            'cuando no sea ciudad, lo hace mas sparse
            Nx = CInt(Distancia_EW / 10 + 0.5)
            Ny = CInt(Distancia_NS / 10 + 0.5)
        End If

        ' Cell size in degrees. SelectedArea.Lat is the top edge, so cell (i, ii) is centred at
        ' Lat - PuntadaY/2 - ii*PuntadaY and Lng + PuntadaX/2 + i*PuntadaX. Example: width 0.7
        ' with Nx 7 puts the centres at Lng+0.05, +0.15 and so on.
        Dim PuntadaX As Double = DORVANEXMap.SelectedArea.WidthLng / Nx
        Dim PuntadaY As Double = DORVANEXMap.SelectedArea.HeightLat / Ny

        ' Markers from a previous run are removed; rows already inserted into OUTL_POI stay.
        objectsPoi.Markers.Clear()

        Dim marker As GMapMarker

        Dim POI_found As DataTable


        Dim search As String = ""
        Dim searchbyTypes = ""
        ' The bar advances by one per grid cell, so it ends exactly at Nx*Ny.
        TS_ProgressBar1.Maximum = Nx * Ny
        TS_ProgressBar1.Value = 0

        ' The FromHere path searches only by the type "petrol-station". Otherwise the keyword list
        ' depends on Market_Name, and "Africa2017" switches to the type "gas_station" with no
        ' keywords.
        If FromHere Then
            search = ""
            searchbyTypes = "petrol-station"
        Else
            Select Case Market_Name
                Case "PARAGUAY"
                    search = "PETROL|GASOLINE|PUMA|PETROBRAS|BARCOS Y RODADOS|PETROPAR|Shell|PETROSUR|COPETROL|COPEG|BR|BARCOS & RODADOS|ESSO|ECOP|CORONA|COMPASA|COPESA"
                Case "SOUTH AFRICA"
                    search = "PETROL|GASOLINE|PUMA|BP|CALTEX|TOTAL|Shell"
                Case "GHANA"
                    search = "PETROL|GASOLINE|PUMA|BP|CALTEX|TOTAL|Shell"
                Case "Africa2017"
                    search = ""
                    searchbyTypes = "gas_station"

                Case Else
                    search = "ESTACION|GASOLINE|PUMA|BP|CALTEX|TOTAL|Shell"

            End Select
        End If

        ' The counter is incremented before each insert. The first new ID is therefore 2 on an
        ' empty table and Max(OUTL_ID)+2 otherwise.
        Dim POIs_Added As Integer = 0

        'Bug ids start in 1
        If BD.QueryView("Select Count(*) From OUTL_POI").Rows(0)(0) = 0 Then
            POIs_Added += 1
        Else
            POIs_Added = CInt(BD.QueryView("Select Max(OUTL_ID) From OUTL_POI;").Rows(0)(0) + 1)
        End If

        For i = 0 To Nx - 1
            For ii = 0 To Ny - 1

                If FromHere Then
                    ' Both finders receive the cell centre as strings plus the city flag, and
                    ' return a DataTable of hits.
                    POI_found = POI_FINDER.GetPOIhere(search, searchbyTypes, CStr(DORVANEXMap.SelectedArea.Lat - (PuntadaY / 2) - (ii * PuntadaY)), CStr(DORVANEXMap.SelectedArea.Lng + (PuntadaX / 2) + (i * PuntadaX)), esCiudad)
                Else

                    POI_found = POI_FINDER.GetPOIgoogle(search, searchbyTypes, CStr(DORVANEXMap.SelectedArea.Lat - (PuntadaY / 2) - (ii * PuntadaY)), CStr(DORVANEXMap.SelectedArea.Lng + (PuntadaX / 2) + (i * PuntadaX)), esCiudad)

                End If


                ' A green marker is placed at every cell centre, even when the search found
                ' nothing. The image file is loaded again for each cell.
                Dim defaultImage = TryCast(Image.FromFile(Logos_Dir + "green.png"), Bitmap)
                marker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(DORVANEXMap.SelectedArea.Lat - (PuntadaY / 2) - (ii * PuntadaY), DORVANEXMap.SelectedArea.Lng + (PuntadaX / 2) + (i * PuntadaX)), defaultImage, False)
                marker.ToolTipText = "Point " & i & "," & ii
                objectsPoi.Markers.Add(marker)
                ' This lets the map and progress bar repaint during the long search. It also lets
                ' other UI events run before the loop ends; this button stays disabled meanwhile.
                Application.DoEvents()
                ' Each hit row must have lat, lng, name and vicinity columns; a missing column
                ' throws and ends the whole run.
                If POI_found.Rows.Count > 0 Then
                    For Each POI As DataRow In POI_found.Rows


                        ' A blue needle marks FromHere results and the plain needle marks the
                        ' other provider's.
                        Dim defaultImage2 = TryCast(Image.FromFile(Logos_Dir + If(FromHere, "needleBlue.png", "needle.png")), Bitmap)
                        marker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(CDbl(POI("lat")), CDbl(POI("lng"))), defaultImage2, False)
                        marker.ToolTipText = POI("name")
                        objectsPoi.Markers.Add(marker)
                        POIs_Added += 1
                        ' ID and OUTL_ID both take the counter. Apostrophes are stripped from name
                        ' and vicinity before escaping. With INSERT IGNORE, a row that clashes
                        ' with an existing key is skipped, yet the counter has already advanced.
                        Dim Query = "INSERT IGNORE into OUTL_POI(ID, OUTL_ID, OUTL_NAME,LATY_NUM, LONX_NUM,SUBURB, CITY)  values (" & POIs_Added & "," & POIs_Added & ",'" & EscapeSqlText(POI("name").Replace("'", "")) & "'," & SqlNumber(POI("lat")) & "," & SqlNumber(POI("lng")) & ",'" & EscapeSqlText(POI("vicinity").Replace("'", "")) & "','" & EscapeSqlText(city) & "');"
                        BD.QueryInsert(Query)

                    Next
                End If
                TS_ProgressBar1.Value += 1

            Next
        Next
        ' This is only reached when no exception occurs; an error leaves the bar visible and the
        ' button disabled.
        TS_ProgressBar1.Visible = False
        TS_btn_POI.Enabled = True
        MsgBox("Done")
    End Sub

    Private Sub cbo_Square_vars_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Square_vars.SelectedIndexChanged
        ' The order must match the combo box items, since SelectedIndex picks the column. Entry 1
        ' is CALC_VOL when no tactic is active (Active_TACTIC_ID = 0) and CALC_AFT_CIERRE
        ' otherwise.
        Dim Costumer_Var As String() = {"Type_Of_Operation", If(Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE"), "LOC_VOL", "OPER_SCR", "AREA_SCR", "PRICE_SCR", "MERCH_SCR", "GAS_ATTD_GRD1_PRICE", "GAS_ATTD_GRD2_PRICE", "GAS_SELF_GRD1_PRICE", "GAS_SELF_GRD2_PRICE"}


        ' Squares are redrawn only at or above the label zoom setting and with a variable
        ' selected; otherwise the map is left as is.
        If DORVANEXMap.Zoom >= My.Settings.Setting_Label_Zoom And Not cbo_Square_vars.SelectedIndex = -1 Then
            Dim Dv As Color

            ' The bands below assume DORVANEX_RANGO(1) > (2) > (3) > (4). Each upper limit is
            ' inclusive, as in the legend. Null values count as 0.
            Create_DORVANEX_RANGO(Costumer_Var(cbo_Square_vars.SelectedIndex))
            Dim Search_Variable_Discrete As String = Costumer_Var(cbo_Square_vars.SelectedIndex)

            ' Rows come from New_Tactic_id and Active_Product, joined to OUTL for the four price
            ' columns listed in Costumer_Var.
            Dim A As String = "Select VVSR_TAC.*, OUTL.GAS_ATTD_GRD1_PRICE, OUTL.GAS_ATTD_GRD2_PRICE, GAS_SELF_GRD1_PRICE, GAS_SELF_GRD2_PRICE  From VVSR_TAC Inner Join OUTL on VVSR_TAC.OUTL_ID=OUTL.OUTL_ID  Where VVSR_TAC.TACTIC_ID = " & New_Tactic_id & " And VVSR_TAC.Ref_Prod = " & Active_Product
            Dim B As DataTable = BD.queryDataTable(A)
            Dim cual As String = ""
            Try
                objectsSquare.Markers.Clear()
                For Each r As DataRow In B.Rows
                    ' Only outlets with CALC_VOL above zero get a square. Example: ranges
                    ' 1000/500/200/100 and a value of 300 fail <=100 and <=200 but pass <=500,
                    ' giving Yellow.
                    If r.Item("CALC_VOL") > 0 Then
                        'High_Volume
                        If (Class1.NZ(r.Item(Search_Variable_Discrete), 0) <= DORVANEX_RANGO(4)) Then
                            Dv = Color.Blue
                        ElseIf (Class1.NZ(r.Item(Search_Variable_Discrete), 0) > DORVANEX_RANGO(4) And Class1.NZ(r.Item(Search_Variable_Discrete), 0) <= DORVANEX_RANGO(3)) Then
                            Dv = Color.Green
                        ElseIf (Class1.NZ(r.Item(Search_Variable_Discrete), 0) > DORVANEX_RANGO(3) And Class1.NZ(r.Item(Search_Variable_Discrete), 0) <= DORVANEX_RANGO(2)) Then
                            Dv = Color.Yellow
                        ElseIf (Class1.NZ(r.Item(Search_Variable_Discrete), 0) > DORVANEX_RANGO(2) And Class1.NZ(r.Item(Search_Variable_Discrete), 0) <= DORVANEX_RANGO(1)) Then
                            Dv = Color.Orange
                        ElseIf (Class1.NZ(r.Item(Search_Variable_Discrete), 0) > DORVANEX_RANGO(1)) Then
                            Dv = Color.Red
                        Else
                            Dv = Color.Black
                        End If
                        ' cual records the outlet being drawn so the catch message can name it. An
                        ' exception stops the remaining rows, but the overlays are still shown.
                        cual = r.Item("OUTL_ID").ToString
                        Outlet_Square_Theme(New PointLatLng(Class1.NZ(r.Item("LATY_NUM"), 0), Class1.NZ(r.Item("LONX_NUM"), 0)), "", Dv, r.Item("OUTL_ID").ToString & " / " & Format((Class1.NZ(r.Item(Costumer_Var(cbo_Square_vars.SelectedIndex)), 0)), "#,###"), "" & Format(CDbl(r.Item("CALC_VOL")), "#,###"), 23, 0)
                        TS_LATLON_TXT.Text = "     Square var= " + Costumer_Var(cbo_Square_vars.SelectedIndex) + "   "
                        TS_LATLON_TXT.Visible = True
                    End If

                Next
            Catch ex As Exception
                MsgBox("Outlet: " + cual + " " + ex.Message)
            End Try
            objectsSquare.IsVisibile = True
            objects.IsVisibile = True


            ' Any open legend is closed and a fresh one is built, so its labels always show the
            ' ranges just computed.
            If frmThematic1 Is Nothing Then
                ' variable is Nothing, ie it doesn't reference an object instance
            Else
                If frmThematic1.Visible Then
                    frmThematic1.Close()
                End If
            End If
            frmThematic1 = New frmThematic1()
            frmThematic1.Text = "Theme: " & Search_Variable_Discrete
            frmThematic1.lbl1.Text = "> " & DORVANEX_RANGO(1)
            frmThematic1.lbl2.Text = "> " & DORVANEX_RANGO(2) & " And <= " & DORVANEX_RANGO(1)
            frmThematic1.lbl3.Text = "> " & DORVANEX_RANGO(3) & " And <= " & DORVANEX_RANGO(2)
            frmThematic1.lbl4.Text = "> " & DORVANEX_RANGO(4) & " And <= " & DORVANEX_RANGO(3)
            frmThematic1.lbl5.Text = "<= " & DORVANEX_RANGO(4)
            frmThematic1.Show()
        End If

    End Sub
    ''' <summary>
    ''' Each click opens another non-modal instance of frmAutoTactics2.
    ''' </summary>
    Private Sub tsAutomaticTactic_Click(sender As Object, e As EventArgs) Handles tsAutomaticTactic.Click
        Dim q As New frmAutoTactics2()
        q.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' The id in Demographic_ToEstimate must exist in D, because Rows(0) is read without a
        ' check.
        Dim CurrentD = BD.QueryView("Select LATY_NUM,LONX_NUM FROM D Where DMD_ID='" & EscapeSqlText(Demographic_ToEstimate) & "';")
        Dim LATY_NUM = CDbl(CurrentD.Rows(0)(0))
        Dim LONX_NUM = CDbl(CurrentD.Rows(0)(1))
        Dim average_To_update As DataTable = Nothing
        ' Str always writes a dot decimal separator. The average covers the other areas whose
        ' scaled GETDISTANCE result is under 50 and whose income is positive.
        average_To_update = BD.queryDataTable("Select round(Avg(MED_HH_INC_AMT),0),round(avg(HSEHLD_CNT),0), round(avg(POpulation_CNT),0), round(avg(AUTO_CNT),0) From D Where (GETDISTANCE(" & Str(LATY_NUM) & "," & Str(LONX_NUM) & ",LATY_NUM,LONX_NUM)/ 1.609344*1000) < 50 and MED_HH_INC_AMT>0 and DMD_ID<>'" + EscapeSqlText(Demographic_ToEstimate) + "';")
        ' When no neighbour qualifies, AVG yields NULL and the row is left unchanged.
        If Not IsDBNull(average_To_update.Rows(0)(0)) Then
            BD.QueryUpdate("Update D Set MED_HH_INC_AMT=" & average_To_update.Rows(0)(0) & ", HSEHLD_CNT=" & average_To_update.Rows(0)(1) & ", POpulation_CNT=" & average_To_update.Rows(0)(2) & ", AUTO_CNT=" & average_To_update.Rows(0)(3) & " Where DMD_ID='" & EscapeSqlText(Demographic_ToEstimate) & "';")
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the demographics of every demand-area marker inside the selected rectangle with
    ''' the first row of D_Update_FACTORS.
    ''' </summary>
    Private Sub ChangesToRectangleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangesToRectangleToolStripMenuItem.Click
        'Get the points in rectangle and update demographics
        Dim NewBounds As RectLatLng? = DORVANEXMap.SelectedArea

        If NewBounds.Value.IsEmpty Then
            MessageBox.Show("Select desired map area by holding ALT", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The corners run top-left, bottom-left, bottom-right, top-right, forming a closed ring
        ' for IsPointInPolygon.
        Dim bounds As New List(Of PointLatLng)
        bounds.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
        bounds.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng)))
        bounds.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
        bounds.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))

        ' Indexed by the MED_HH_INC_AMT value from the factors table, so that value must be a
        ' whole number from 0 to 12. Example: 6 selects 0.93.
        Dim average_factors(12) As Double

        average_factors(0) = 0
        average_factors(1) = 0.1009
        average_factors(2) = 0.1266
        average_factors(3) = 0.189
        average_factors(4) = 0.291
        average_factors(5) = 0.599
        average_factors(6) = 0.93
        average_factors(7) = 1.195
        average_factors(8) = 1.244
        average_factors(9) = 1.3
        average_factors(10) = 1.4
        average_factors(11) = 1.5
        average_factors(12) = 1.65
        Dim strata_Auto As Single = 0
        ' Only row 0 is used, so every matching area receives the same income, household and
        ' population values.
        Dim stratas_D As DataTable = BD.queryDataTable("Select MED_HH_INC_AMT, HSEHLD_CNT, POpulation_CNT, AUTO_CNT From D_Update_FACTORS; ")

        For Each dm As GMapMarker In Demographics_Overlay.Markers


            Dim Tag = dm.Tag
            If IsPointInPolygon(bounds, New PointLatLng(Double.Parse(dm.Position.Lat), Double.Parse(dm.Position.Lng))) Then

                ' Marker tags hold "|"-separated fields, and field 1 is the DMD_ID used in the
                ' WHERE clause.
                Dim Arrays As String() = Tag.ToString.Trim.Split("|")


                ' Income bands set the random spread for AUTO_CNT: up to 2 gives 1, 3–5 gives 3,
                ' 6–9 gives 4, above 9 gives 5. Example: income 6 gives ROUND(4*RAND() +
                ' HSEHLD_CNT*0.93).
                If stratas_D.Rows(0)("MED_HH_INC_AMT") <= 2 Then
                    strata_Auto = 1
                ElseIf stratas_D.Rows(0)("MED_HH_INC_AMT") > 2 And stratas_D.Rows(0)("MED_HH_INC_AMT") <= 5 Then
                    strata_Auto = 3
                ElseIf stratas_D.Rows(0)("MED_HH_INC_AMT") > 5 And stratas_D.Rows(0)("MED_HH_INC_AMT") <= 9 Then
                    strata_Auto = 4
                ElseIf stratas_D.Rows(0)("MED_HH_INC_AMT") > 9 Then
                    strata_Auto = 5
                End If

                Dim q As String = "Update D Set MED_HH_INC_AMT=" & stratas_D.Rows(0)("MED_HH_INC_AMT") & ", HSEHLD_CNT=" & stratas_D.Rows(0)("HSEHLD_CNT") & ", POpulation_CNT=" & stratas_D.Rows(0)("Population_CNT") & ", AUTO_CNT=ROUND(" & strata_Auto & "* RAND() + HSEHLD_CNT*" & SqlNumber(average_factors(stratas_D.Rows(0)("MED_HH_INC_AMT")))


                q = q + ")"
                q = q + " Where DMD_ID='" & EscapeSqlText(Arrays(1)) & "';"
                BD.QueryUpdate(q)

            End If

        Next
        ' The message appears even when no marker fell inside the rectangle.
        MsgBox("All demand areas have been updated!")
    End Sub

End Class
