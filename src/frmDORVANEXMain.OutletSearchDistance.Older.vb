Imports Catfood.Shapefile
Imports System.IO
Imports System.Text
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports System.Drawing.Color
Imports GoogleDirections
Imports ZALLALIA.Utilities
Imports ZALLALIA.MYBCG.NET
Imports System.Runtime.InteropServices
Imports GMap.NET
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.Internals
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms
Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Action_String keeps the text of the logo action last chosen, so other code on the form can
    ''' read it. It is overwritten on every selection change.
    ''' </summary>
    Private Sub cboAction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLogoAction.SelectedIndexChanged
        Action_String = cboLogoAction.Text
    End Sub

    Private Sub GPSDrivingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GPSDrivingToolStripMenuItem.Click


    End Sub

    Private Sub ckbxDistCalc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_DISTANCE.CheckedChanged
        ' isDistcalc mirrors the toolbar toggle for the distance-measuring code. The status label
        ' is shown only while the toggle is on.
        isDistcalc = TSB_DISTANCE.Checked
        Select Case TSB_DISTANCE.Checked
            Case True
                TS_LBL_STATUS.Visible = True
            Case False
                TS_LBL_STATUS.Visible = False
        End Select


    End Sub

    Private Sub cboOutlets_Leave(sender As Object, e As System.EventArgs) Handles cboOutlets.Leave


    End Sub

    ''' <summary>
    ''' Drives a suggestion list under the outlet box. Escape, Up and Down hide it. Left, Right,
    ''' Delete, PageUp, PageDown, Home and End leave it as it is. Any other key rebuilds it from
    ''' tbAutoComplete. Up and Down are caught by the branch above, so they never reach the
    ''' navigation-key branch.
    ''' </summary>
    Private Sub cboOutlets_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboOutlets.KeyUp
        If e.KeyCode = Keys.Escape Then
            ListBox1.Visible = False

        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            ListBox1.Visible = False

        ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Prior Or e.KeyCode = Keys.Next _
            Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            Exit Sub
        Else

            ListBox1.ImageList = ImageList1
            ListBox1.Items.Clear()
            Dim rowsCount As Integer
            Dim ItemWidth As Double
            ' Single quotes are doubled so the typed text cannot end the filter's string literal
            ' early. The '%' on both sides matches the text anywhere in word. The same Select runs
            ' twice, once here to count and again below to iterate.
            rowsCount = tbAutoComplete.Select("word like '%" & cboOutlets.Text.Replace("'", "''") & "%'", "word asc").Count
            For Each row As DataRow In tbAutoComplete.Select("word like '%" & cboOutlets.Text.Replace("'", "''") & "%'", "word asc")

                ' Each item shows the word with an icon index from Key_Num, given the brand (a
                ' null brand becomes an empty string) and Active_Product.
                ListBox1.Items.Add(New ListBoxIconItem(CStr(row.Item("word")), Utilities.Key_Num(CStr(Class1.NZ(row.Item("brand"), "")), Active_Product)))
            Next
            ' The list is made 20 pixels wider than the combo's dropdown.
            ItemWidth = cboOutlets.ComboBox.DropDownWidth + 20

            ' With exactly one match the list keeps its current position and height. Only two or
            ' more matches move and resize it. Zero matches change nothing, so a list already on
            ' screen stays visible, now empty.
            If rowsCount = 1 Then
                With ListBox1
                    .ItemHeight = 26
                    .Visible = True
                    .Width = CInt(ItemWidth)



                End With
            ElseIf rowsCount > 1 Then
                ListBox1.Visible = True
                ' Height is capped at 26 rows of 26 pixels plus 10 pixels of padding. Example: 5
                ' matches gives 140 px, and 40 matches are capped to 26, which gives 686 px.
                If rowsCount > 26 Then
                    rowsCount = 26
                End If
                With ListBox1
                    ' Places the list 4 px right of the combo and 60 px below its bottom edge.
                    .Location = New Point(cboOutlets.ComboBox.Location.X + 4, cboOutlets.ComboBox.Location.Y + cboOutlets.ComboBox.Height + 60)
                    .Height = 26 * rowsCount + 10
                    .ItemHeight = 26
                    .BringToFront()
                    .Width = CInt(ItemWidth)

                End With
            End If

        End If

    End Sub

    Private Sub SettingsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tsmcallMemoryTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmcallMemoryTest.Click
        callMemoryTest()

    End Sub

    Private Sub ReportePreciosBencinaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Obj_ReportePrecios As New frmReportePrecios()

        Obj_ReportePrecios.Show(Me)

    End Sub

    Private Sub Btn_Tematic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Len As New frmLabelPricing()
        Len.setParentForm(Me.DORVANEXMap, Me)

        Len.Show(Me)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim res As DialogResult
        ' Asks for confirmation before recursively deleting the map's tile cache folder. Any
        ' failure, such as a missing folder or a locked file, is shown as a message instead of
        ' propagating.
        res = MessageBox.Show("Are You sure?", "Clear cache archive?(this is not revertible)", MessageBoxButtons.OKCancel,
                              MessageBoxIcon.Warning)
        If res = Windows.Forms.DialogResult.OK Then

            Try
                System.IO.Directory.Delete(Me.DORVANEXMap.CacheLocation, True)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub CheckMissingItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckMissingItemsToolStripMenuItem.Click
        ' The progress bar is passed in so the check can report its progress on this form.
        Production_Routines.Check_Web_Items(TS_ProgressBar1)

    End Sub

    Private Sub ShapeFilesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShapeFilesToolStripMenuItem1.Click
        LoadShapfile("Census")
    End Sub

    ''' <summary>
    ''' Builds the convex hull of the outlets linked to one fixed area and draws it as a translucent
    ''' red polygon on the polygons overlay. Each outlet's laty_num and lonx_num become one
    ''' PointLatLng in (lat, lng) order.
    ''' </summary>
    Private Sub CovexHullToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CovexHullToolStripMenuItem.Click
        Dim ConnectedLatLng As List(Of PointLatLng), HullLatLng As List(Of PointLatLng)
        Dim ConvexHullDORVANEX As ConvexHullDORVANEX
        Dim myPolygon As GMapPolygon
        Dim outletQuery As String
        Dim dt_CHull As DataTable
        outletQuery = "select OUTL.outl_id, laty_num ,lonx_num from OUTL where outl_id in (select outl_id from AREAS_OUTL where area_id=113)"
        dt_CHull = BD.QueryView(outletQuery)
        ConnectedLatLng = New List(Of PointLatLng)
        HullLatLng = New List(Of PointLatLng)

        For inger As Integer = 0 To dt_CHull.Rows.Count - 1
            ConnectedLatLng.Add(New PointLatLng(dt_CHull.Rows(inger)("laty_num"), dt_CHull.Rows(inger)("lonx_num")))

        Next

        ConvexHullDORVANEX = New ConvexHullDORVANEX
        ' chainHull_2D takes the input points and their count and fills HullLatLng. The polygon is
        ' built from that output list, not from the input.
        ConvexHullDORVANEX.chainHull_2D(ConnectedLatLng, ConnectedLatLng.Count, HullLatLng)
        myPolygon = New GMapPolygon(HullLatLng, "polygon")
        ' Alpha 50 of 255 keeps the outlets under the fill visible.
        myPolygon.Fill = New SolidBrush(Color.FromArgb(50, Red))
        myPolygon.Name = "My boundary"
        myPolygon.Stroke = New Pen(Red, 1)
        myPolygon.Tag = "Tomás"
        polygons.Polygons.Add(myPolygon)

    End Sub

    ''' <summary>
    ''' For each outlet in dt_OUTL, a hidden Volume_Chart is initialised and shown. Whatever bitmap
    ''' is on the clipboard right after that becomes an image marker. TryCast gives Nothing when the
    ''' clipboard holds no bitmap.
    ''' </summary>
    Private Sub TooltipTestToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TooltipTestToolStripMenuItem1.Click
        Dim _chart As Volume_Chart


        For Each row As DataRow In dt_OUTL.Rows
            _chart = New Volume_Chart

            With _chart

                .Visible = False
                .iniID(row("OUTL_ID"), DORVANEXMap)
                .Show()
                Dim bmpOutput As Bitmap = TryCast(Clipboard.GetImage(), Bitmap)
                Dim m As GMapMarker
                ' Every chart marker is placed at the map's current centre, so they all stack on
                ' one point.
                m = New GMapMarkerImage(New PointLatLng(DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng), bmpOutput, False)
                objects.Markers.Add(m)
                With m
                    .Tag = "CHART|"
                    .ToolTip = New ZALLALIA.MYBCG.NET.DORVANEXBaloonToolTip(m, bmpOutput)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    ' The tooltip text comes from the outlet combo's selected item, so it is the
                    ' same for every marker.
                    .ToolTipText = cboOutlets.SelectedItem & ": "

                    .Size = New Size(160, 160)
                    .IsVisible = True
                End With
                _chart.Close()
            End With
        Next
        ' The map is repainted once, after all markers are added.
        DORVANEXMap.Refresh()
    End Sub

    Private Sub ImageControlToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageControlToolStripMenuItem1.Click
        Dim frm As New frmImageControl
        frm.Show(Me)

    End Sub

    Private Sub BigMapMakerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BigMapMakerToolStripMenuItem1.Click
        Dim C As New Program
        C.DORVANEX_BIGMap(DORVANEXMap)

    End Sub

    Private Sub SaveWindowToClicpboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Using sfd As New SaveFileDialog()
                sfd.Filter = "PNG (*.png)|*.png"
                sfd.FileName = "DORVANEX Image"
                ' ToImage can return Nothing, and then no dialog is shown. The Using block
                ' disposes the bitmap whether or not the user saves it.
                Dim image = DORVANEXMap.ToImage()
                If image IsNot Nothing Then
                    Using image
                        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            image.Save(sfd.FileName)
                            MessageBox.Show("Image saved: " & sfd.FileName, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            End Using
        Catch exp As Exception
            MessageBox.Show("Image failed to save: " & exp.Message, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Renumbers the DISTANCE markers in Dist_Overlay in overlay order and gathers their positions
    ''' as route vertices. Tags are split on '|', with the kind first and the sequence number
    ''' second. Example: tags DISTANCE|5, OTHER, DISTANCE|9 become DISTANCE|0, OTHER, DISTANCE|1.
    ''' Every marker needs a non-null Tag, or ToString throws.
    ''' </summary>
    Public Sub RegenerateDistPolyLine()
        Dim Markers As New List(Of PointLatLng)
        For Each m As GMapMarker In Utilities.Dist_Overlay.Markers
            Dim parts() As String = m.Tag.ToString().Trim().Split("|")
            If parts(0) = "DISTANCE" Then
                m.Tag = "DISTANCE" + "|" + Markers.Count.ToString()
                If Utilities.Dist_Overlay.Markers.IndexOf(m) = Utilities.Dist_Overlay.Markers.Count Then
                    Dim marker As GMapMarker = New GMapMarkerImage(m.Position, TryCast(Image.FromFile(Logos_Dir + "transparentsquare.png"), Bitmap), False)
                    marker.Tag = "DISTANCE" + "|" + (objects.Markers.Count + 1).ToString()
                    Dist_Overlay.Markers.Remove(m)
                    Dist_Overlay.Markers.Add(marker)
                End If
                ' Positions are collected in overlay order, so the route follows the order in
                ' which the markers sit in the overlay.
                Markers.Add(m.Position)
            End If
        Next
        ' When no route exists yet, the route is only created. Its points and the polygon are
        ' filled on a later call.
        If polyLine Is Nothing Then
            polyLine = New GMapRoute("Distance")
            polyLine.IsHitTestVisible = True
        Else
            polyLine.Points.Clear()
            polyLine.Points.AddRange(Markers)
            ' The shared polygon is added to the overlay only when the overlay is empty. After
            ' that, only its screen position is recomputed, so it is never added twice.
            If polygons.Polygons.Count() = 0 Then
                polygons.Polygons.Add(Utilities.polygon)
            Else
                DORVANEXMap.UpdatePolygonLocalPosition(Utilities.polygon)
            End If
            DORVANEXMap.Refresh()
        End If
    End Sub

    Private Sub TravelDistanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Writes a KML file named after the market into the settings folder. It holds a fixed header
    ''' with styles and one folder, then one Placemark per row of a user-edited query, then the
    ''' closing tags.
    ''' </summary>
    Private Sub CreateCustomKML(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateCustomKMLToolStripMenuItem.Click
        Dim fs As FileStream
        ' FileMode.Create overwrites an earlier file with the same name.
        fs = New FileStream(My.Settings.SettingPermissFolder + Utilities.Market_Name + "_Custom_kml.kml", FileMode.Create, FileAccess.Write)
        Dim m_WriteFile As StreamWriter
        ' UTF-8 matches the encoding declared in the XML header written below.
        m_WriteFile = New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim strToWrite As String = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>      <kml xmlns=""http://earth.google.com/kml/2.0""> " + vbNewLine +
                                            "  <Document>  " + vbNewLine +
                                            "  <name>DORVANEX Import</name>" + vbNewLine +
                                            "  <Style id=""My_Style"">" + vbNewLine +
                                            "  <IconStyle> " +
                                            "<Icon> " +
                                            "<href>http://markers.example/LogoMarkers/ball.png</href> " +
                                                    "</Icon>" +
                                                    "</IconStyle>" + vbNewLine +
                                          "  </Style>" + vbNewLine +
                                          "    <Style id=""polystyle"">    " + vbNewLine +
                                           "      <LineStyle>   " + vbNewLine +
                    "        <color>ff7faaff</color>" + vbNewLine +
                    "      </LineStyle>" + vbNewLine +
                  "      <PolyStyle>   " + vbNewLine +
                 "        <fill>0</fill>" + vbNewLine +
                   "      </PolyStyle>" + vbNewLine +
"    </Style>" + vbNewLine +
"    <Style id=""textstyle"">" + vbNewLine +
"        <IconStyle>" + vbNewLine +
"          <Icon></Icon>" + vbNewLine +
"        </IconStyle>" + vbNewLine +
"        <LabelStyle>" + vbNewLine +
"          <color>ff0000ff</color>" + vbNewLine +
"        </LabelStyle>" + vbNewLine +
"    </Style>" + vbNewLine +
"    <Style id=""pointstyle"">" + vbNewLine +
"        <LabelStyle>" + vbNewLine +
"          <color>ff00ff00</color>" + vbNewLine +
"        </LabelStyle>" + vbNewLine +
"    </Style>" + vbNewLine +
 "  <Folder>" + vbNewLine +
  "  <name>" +
   "Layer STORES</name>"

        m_WriteFile.WriteLine(strToWrite)
        Dim outletQuery As String = "Select OUTL_ID, OUTL_NAME,  LONX_NUM, LATY_NUM" +
                                         "  From OUTL where outl_id in (select outl_id from AREAS_OUTL where area_id=1)"
        ' The default query is offered for editing, and whatever comes back is run as typed. It
        ' must return the id and name as its first two columns, plus columns named lonx_num and
        ' laty_num.
        Dim QueryCustom = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input query:", outletQuery)
        Dim dt_CARIB As DataTable = BD.QueryView(QueryCustom)
        For Each row In dt_CARIB.Rows
            ' KML coordinates go longitude, latitude, altitude. Example: lonx -70.5 and laty -33.4
            ' give "-70.5,-33.4,0".
            strToWrite = "     <Placemark>" + vbNewLine +
      "     <name>" +
      row(0).ToString().Replace("&", "and") + vbNewLine + "/" & row(1) &
        "        </name>" & vbNewLine &
 "   <styleUrl> #My_Style" & "</styleUrl>" & vbNewLine &
      "     <Point>" & vbNewLine &
      "       <coordinates>" &
       row("lonx_num") & "," & row("laty_num") & ",0" & "</coordinates>" & vbNewLine &
      "     </Point>" & vbNewLine &
      "   </Placemark>"


            m_WriteFile.WriteLine(strToWrite)
        Next
        strToWrite = "</Folder>" +
 vbCr +
  "  </Document>" +
vbCr +
  "  </kml>"
        m_WriteFile.WriteLine(strToWrite)

        ' Closing the writer flushes the buffered text and closes the FileStream under it.
        m_WriteFile.Close()
        MsgBox("finished creating KML...")

    End Sub

    ''' <summary>
    ''' Runs the logic checks over every outlet and writes the errors found to a CSV file. Model
    ''' chooses the rule set. LAGAS checks each outlet through LogicChecks_Lat on a one-outlet
    ''' table. JPCST uses LogicChecks_Japan with the error-rule table and the full outlet table. Any
    ''' other Model value writes only the separator line.
    ''' </summary>
    Private Sub CheckMarketErrorsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckMarketErrorsToolStripMenuItem.Click


        Dim dt_OUTL_LOGIC As DataTable = New DataTable

        Dim dr_OUTL_QC As DataRow
        Dim i As Integer
        Dim outlid As Integer
        Try
            Dim Str_J As String
            Dim PointIndex As Integer

            If Model = "JPCST" Then
                ' The join adds LK_TYPE_STORE, the store-type name written into each JPCST CSV
                ' line.
                dt_OUTL_LOGIC = BD.queryDataTable("Select OUTL.*, LK.Code_name as LK_TYPE_STORE From OUTL left join LK on(LK.BASE_CODE=Type_Business_LK and LK.LK_GRP_NAME = 'TYPE_STORE')")

            Else
                dt_OUTL_LOGIC = BD.queryDataTable("Select OUTL.* From OUTL")
            End If


            ' The file name carries the market and the date text from AssembleDate, so runs on
            ' different days do not overwrite each other.
            Dim path As String = My.Settings.SettingPermissFolder + "Quality_Control_Run " + Utilities.Market_Name + " " + Utilities.AssembleDate(Now) + " .CSV"
            Dim fs As FileStream
            fs = New FileStream(path, FileMode.Create, FileAccess.Write)
            Dim wr As StreamWriter = New StreamWriter(fs, System.Text.Encoding.Unicode)

            ' "sep=," as the first line tells Excel which delimiter the file uses. The writer uses
            ' UTF-16 (Encoding.Unicode).
            wr.WriteLine("sep=,")
            ' The message column is read from the column named by Language and falls back to
            ' ErrorMessage when that is empty. Only rules for product 0 or for modeled products
            ' are loaded.
            Dim dt_LogicError As DataTable = BD.queryDataTable("select formula,focusField,if(" + Utilities.Language + " = '',ErrorMessage," + Language + ") as ErrorMessage from " & IIf(Model = "JPCST", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA") & " where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")

            Dim dt_outl As DataTable = BD.queryDataTable("select * from OUTL  order by outl_id")
            For i = 0 To dt_OUTL_LOGIC.Rows.Count - 1


                dr_OUTL_QC = dt_OUTL_LOGIC.Rows(i)
                If Model = "LAGAS" Then
                    ' A null Type_Of_Operation counts as 6, so it is skipped. Only values below 5
                    ' are checked.
                    If NZ(dr_OUTL_QC("Type_Of_Operation"), 6) < 5 Then
                        ' Clone copies the schema but no rows. The Select below then copies every
                        ' row with this outlet's id into the one-outlet table.
                        Dim dt_ThisOutlet As DataTable = dt_OUTL_LOGIC.Clone
                        Dim dr_ThisOutlet() As DataRow

                        dr_ThisOutlet = dt_OUTL_LOGIC.Select("outl_id=" & dt_OUTL_LOGIC.Rows(i)("outl_id"))
                        Dim row As DataRow
                        For Each row In dr_ThisOutlet
                            dt_ThisOutlet.ImportRow(row)
                        Next
                        QCONTROL_LA.LogicChecks_Lat(dt_ThisOutlet)
                        ' LogicChecks_Lat leaves its results in Error_Index_Lat and Errorlist_Lat.
                        ' Fields 1 and 2 of each error are written joined by "| ".
                        For PointIndex = 0 To Error_Index_Lat - 1
                            wr.WriteLine(CStr(i) + ", " & dr_OUTL_QC("OUTL_ID") & ", " & Errorlist_Lat(PointIndex, 1) & "| " & Errorlist_Lat(PointIndex, 2))

                        Next
                    End If

                ElseIf Model = "JPCST" Then
                    outlid = dr_OUTL_QC("outl_id")
                    Str_J = dr_OUTL_QC("Type_Business_LK") > 0
                    ' JPCST checks run only for outlets with positive P1_Vol, Type_Of_Operation
                    ' other than 6, and Type_Business_LK other than 2 or 3.
                    If dr_OUTL_QC("P1_Vol") > 0 And dr_OUTL_QC("Type_Of_Operation") <> 6 And dr_OUTL_QC("Type_Business_LK") <> 2 And dr_OUTL_QC("Type_Business_LK") <> 3 Then
                        QCONTROL_JP.LogicChecks_Japan(dr_OUTL_QC("outl_ID"), dt_LogicError, dt_outl)
                        For PointIndex = 0 To QCONTROL_JP.Error_Index_JP - 1

                            ' The outlet id appears twice in each JPCST line, once on each side of
                            ' the store-type column.
                            wr.WriteLine(CStr(i) + "," & dr_OUTL_QC("OUTL_ID") & "," & dr_OUTL_QC("LK_TYPE_STORE") & "," & dr_OUTL_QC("OUTL_ID") & "," & QCONTROL_JP.Errorlist_JP(PointIndex, 1) & "," & QCONTROL_JP.Errorlist_JP(PointIndex, 2))

                        Next
                    End If
                End If
            Next
            wr.Close()

            MsgBox("Error cheched has finished.")

        Catch ex As Exception
            ' The loop index and the last JPCST outlet id help locate the row that failed.
            MsgBox(ex.Message + vbCrLf & i & " - " & outlid)
        End Try

    End Sub

    ''' <summary>
    ''' Toggles every traffic marker between tooltips always shown and tooltips on hover. The first
    ''' marker's current mode decides the direction for all of them. An empty overlay does nothing,
    ''' and any exception is swallowed.
    ''' </summary>
    Private Sub CkBox_Traffic_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBox_Traffic_Label.Click
        Try
            If Traffic_Overlay.Markers.Count > 0 Then
                If Traffic_Overlay.Markers(0).ToolTipMode = MarkerTooltipMode.Always Then
                    For i = 0 To Traffic_Overlay.Markers.Count - 1

                        Traffic_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.OnMouseOver
                    Next
                Else
                    For i = 0 To Traffic_Overlay.Markers.Count - 1

                        Traffic_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.Always
                    Next
                End If
                DORVANEXMap.Refresh()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ExportDataToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ImageOverlayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SearchLatLatFromAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchLatLatFromAddressToolStripMenuItem.Click

        Dim it As Integer
        Dim PointStore As Nullable(Of GMap.NET.PointLatLng)

        Dim status As GeoCoderStatusCode
        Dim Querystring As String
        Dim dt_OUTL_Coder As DataTable
        Querystring = "select outl_id, concat( ADDRESS_1 , ' ', ADDRESS_2) from OUTL_NEW where laty_num =0   order by outl_id"

        dt_OUTL_Coder = BD.QueryView(Querystring)
        For it = 0 To dt_OUTL_Coder.Rows.Count - 1
            ' The title shows progress as "i of n", and Refresh forces a repaint inside this
            ' blocking loop.
            Me.Text = CStr(it) & " of " & CStr(dt_OUTL_Coder.Rows.Count)
            Me.Refresh()
            ' status is reset before each call so a code left from the previous row cannot count
            ' as success.
            status = 0
            PointStore = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(dt_OUTL_Coder.Rows(it)(1), status)

            ' The row is updated only when a point came back and the status is OK. Failed rows
            ' keep laty_num 0, so a later run picks them up again.
            If PointStore.HasValue AndAlso status = GMap.NET.GeoCoderStatusCode.OK Then

                ' Invariant culture writes '.' as the decimal mark, so a comma locale cannot break
                ' the number inside the SQL.
                BD.QueryUpdate("update OUTL_NEW set SIN_LAT=2, laty_num =" & PointStore.Value.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                               ", lonx_num=" &
                               PointStore.Value.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                               " where outl_id=" & dt_OUTL_Coder.Rows(it)(0))
            End If
        Next
        MsgBox("finished")

    End Sub

    Private Sub NewComboboxToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewComboboxToolStripMenuItem.Click
        Dim obj_new_combobox As New frmNewCombobox

        obj_new_combobox.Show(Me)
    End Sub

End Class
