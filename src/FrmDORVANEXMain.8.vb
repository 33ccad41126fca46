Imports System.ComponentModel.Design
Imports System.IO
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports Catfood.Shapefile
Imports GeoZones
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports ZedGraph
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Grid
Imports PointF = System.Drawing.PointF
Imports System.Threading.Thread
Imports System.Text
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports ZALLALIA.MYBCG.NET


Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    '********************** NEW SECTION ***************************************
#Region "Ribbon Tab Event Handlers"

    Private Sub cboAction_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLogoAction.SelectedIndexChanged
        Utilities.Action_String = cboLogoAction.Text
    End Sub

    Private Sub GPSDrivingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GPSDrivingToolStripMenuItem.Click

    End Sub

    Private Sub ckbxDistCalc_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_DISTANCE.CheckedChanged
        isDistcalc = TSB_DISTANCE.Checked
        Select Case TSB_DISTANCE.Checked
            Case True
                TS_LBL_STATUS.Visible = True
            Case False
                TS_LBL_STATUS.Visible = False
        End Select
    End Sub

    Private Sub cboOutlets_Leave(sender As Object, e As EventArgs)
    End Sub

    Private Sub cboOutlets_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            ListBox1.Visible = False
            Exit Sub
        End If
        If (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up) Then
            ListBox1.Visible = False
            Exit Sub
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            Exit Sub
        End If

        Me.ListBox1.ImageList = ImageList1
        Me.ListBox1.Items.Clear()
        Dim RowNum As Integer = tbAutoComplete.Select("word like '%" & cboOutlets.Text & "%'", "word asc").Count
        Dim boxWidth As Double
        For Each row In tbAutoComplete.Select("word like '%" & cboOutlets.Text & "%'", "word asc")
            Me.ListBox1.Items.Add(New ListBoxIconItem(row.Item("word"), Utilities.Key_Num(NZ(row.Item("brand"), ""), Utilities.Active_Product)))
        Next
        boxWidth = cboOutlets.ComboBox.DropDownWidth + 20
        Select Case RowNum
            Case Is = 1
                With ListBox1
                    .ItemHeight = 26
                    .Visible = True
                    .Width = boxWidth
                End With
            Case Is > 1
                ListBox1.Visible = True
                If RowNum > 26 Then RowNum = 26
                With ListBox1
                    .Location = New Point(cboOutlets.ComboBox.Location.X + 4, cboOutlets.ComboBox.Location.Y + cboOutlets.ComboBox.Height + 60)
                    .Height = 26 * RowNum + 10
                    .ItemHeight = 26
                    .BringToFront()
                    .Width = boxWidth
                End With
        End Select

    End Sub

    Private Sub SettingsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub tsmcallMemoryTest_Click(sender As Object, e As EventArgs) Handles tsmcallMemoryTest.Click
        callMemoryTest()
    End Sub

    Private Sub ReportePreciosBencinaToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim frmrep As New frmReportePrecios
        frmrep.Show(Me)
    End Sub

    Private Sub Btn_Tematic_Click(sender As Object, e As EventArgs)
        Dim FrmLabel As New frmLabelPricing
        FrmLabel.setParentForm(DORVANEXMap, Me)
        FrmLabel.Show(Me)
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs)
        If MessageBox.Show("Are You sure?", "Clear cache archive?(this is not revertible)", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
            Try
                IO.Directory.Delete(DORVANEXMap.CacheLocation, True)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub


    Private Sub CheckMissingItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        CheckMissingItemsToolStripMenuItem.Click
        Check_Web_Items(TS_ProgressBar1)
    End Sub

    Private Sub ShapeFilesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShapeFilesToolStripMenuItem1.Click
        LoadShapfile("Census")
    End Sub

    Private Sub CovexHullToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CovexHullToolStripMenuItem.Click

        Dim dt As DataTable = BD.QueryView("select OUTL.outl_id, laty_num ,lonx_num from OUTL where outl_id in (select outl_id from AREAS_OUTL where area_id=113)")
        Dim PointList As New List(Of PointLatLng)
        Dim PointArrayList As New List(Of PointLatLng)
        For rowCount As Integer = 0 To dt.Rows.Count - 1
            PointList.Add(New PointLatLng(dt.Rows(rowCount).Item("laty_num"), dt.Rows(rowCount).Item("lonx_num")))
        Next
        Dim ch As New ConvexHullDORVANEX
        ch.chainHull_2D(PointList, PointList.Count, PointArrayList)
        Dim polygon As New GMapPolygon(PointArrayList, "polygon")
        'color
        polygon.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))

        'border
        polygon.Stroke = New Pen(Color.Red, 1)
        polygon.Name = "My boundary"
        polygon.Tag = "Tomás"
        polygons.Polygons.Add(polygon)

    End Sub

    Private Sub TooltipTestToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TooltipTestToolStripMenuItem1.Click

        Dim tool As New Volume_Chart

        For Each rowOUTL As DataRow In dt_OUTL.Rows
            With tool
                .Visible = False
                .iniID(rowOUTL.Item("OUTL_ID"), DORVANEXMap)
                .Show()
                Dim Img_Chart As Bitmap = TryCast(Clipboard.GetImage(), Bitmap)


                Dim ChartMarker As GMapMarkerImage
                ChartMarker = New GMapMarkerImage(New PointLatLng(DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng), Img_Chart, False)
                objects.Markers.Add(ChartMarker)
                With ChartMarker
                    .Tag = "CHART|"
                    .ToolTip = New DORVANEXBaloonToolTip(ChartMarker, Img_Chart)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    .ToolTipText = CStr(cboOutlets.SelectedItem & ": ")
                    .Size = New Size(160, 160)
                    .IsVisible = True
                End With
                tool.Close()
            End With
        Next

        DORVANEXMap.Refresh()


    End Sub

    Private Sub ImageControlToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageControlToolStripMenuItem1.Click
        Dim FrmImgControl As New frmImageControl
        FrmImgControl.Show(Me)
    End Sub

    Private Sub BigMapMakerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BigMapMakerToolStripMenuItem1.Click
        Dim bigMapProgram As New Program
        bigMapProgram.DORVANEX_BIGMap(DORVANEXMap)

    End Sub

    Private Sub SaveWindowToClicpboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Using sfd = New SaveFileDialog() With {.Filter = "PNG (*.png)|*.png",
                                                     .FileName = "DORVANEX Image"}
                Dim img = DORVANEXMap.ToImage()
                If img IsNot Nothing Then
                    Using img
                        If sfd.ShowDialog() = DialogResult.OK Then
                            img.Save(sfd.FileName)
                            MessageBox.Show("Image saved: " & sfd.FileName, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            End Using
        Catch exp As Exception
            MessageBox.Show("Image failed to save: " & exp.Message, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Sub RegenerateDistPolyLine()
        Dim points As New List(Of PointLatLng)
        For Each m In Dist_Overlay.Markers
            Dim data As String() = m.Tag.ToString().Trim().Split(("|").ToCharArray())
            Select Case data(0)
                Case "DISTANCE"
                    m.Tag = ("DISTANCE|" & points.Count.ToString())
                    If Dist_Overlay.Markers.IndexOf(m) = Dist_Overlay.Markers.Count Then
                        Dim GMarker As GMapMarkerImage = New GMapMarkerImage(m.Position, TryCast(Image.FromFile((Logos_Dir & "transparentsquare.png")), Bitmap), False)

                        GMarker.Tag = ("DISTANCE|" & (objects.Markers.Count + 1).ToString())
                        Dist_Overlay.Markers.Remove(m)
                        Dist_Overlay.Markers.Add(GMarker)
                    End If

                    points.Add(m.Position)
                Case Else
            End Select
        Next
        If IsNothing(polyLine) Then
            polyLine = New GMapRoute("Distance")
            polyLine.IsHitTestVisible = True

        Else
            polyLine.Points.Clear()
            polyLine.Points.AddRange(points)
            If polygons.Polygons.Count = 0 Then
                polygons.Polygons.Add(polygon)
            Else
                DORVANEXMap.UpdatePolygonLocalPosition(polygon)

            End If
            DORVANEXMap.Refresh()
        End If
    End Sub

    Private Sub TravelDistanceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CreateCustomKML(sender As Object, e As EventArgs) Handles CreateCustomKMLToolStripMenuItem.Click
        Dim fs As New IO.FileStream(My.Settings.SettingPermissFolder & Market_Name & "_Custom_kml.kml", IO.FileMode.Create, IO.FileAccess.Write)
        Dim ST As New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim strText As String
        strText = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" & _
            "      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCrLf & _
            "  <Document>  " & vbCrLf & _
            "  <name>DORVANEX Import</name>" & vbCrLf & _
            "  <Style id=""My_Style"">" & vbCrLf & _
            "  <IconStyle> <Icon> <href>http://maps.example/LogoMarkers/ball.png</href> </Icon></IconStyle>" & vbCrLf & _
            "  </Style>" & vbCrLf & _
            "    <Style id=""polystyle"">    " & vbCrLf & _
            "      <LineStyle>   " & vbCrLf & _
            "        <color>ff7faaff</color>" & vbCrLf & _
            "      </LineStyle>" & vbCrLf & _
            "      <PolyStyle>   " & vbCrLf & _
            "        <fill>0</fill>" & vbCrLf & _
            "      </PolyStyle>" & vbCrLf & _
            "    </Style>" & vbCrLf & _
            "    <Style id=""textstyle"">" & vbCrLf & _
            "        <IconStyle>" & vbCrLf & _
            "          <Icon></Icon>" & vbCrLf & _
            "        </IconStyle>" & vbCrLf & _
            "        <LabelStyle>" & vbCrLf & _
            "          <color>ff0000ff</color>" & vbCrLf & _
            "        </LabelStyle>" & vbCrLf & _
            "    </Style>" & vbCrLf & _
            "    <Style id=""pointstyle"">" & vbCrLf & _
            "        <LabelStyle>" & vbCrLf & _
            "          <color>ff00ff00</color>" & vbCrLf & _
            "        </LabelStyle>" & vbCrLf & _
            "    </Style>" & vbCrLf & _
            "  <Folder>" & vbCrLf & _
            "  <name>Layer STORES</name>"
        ST.WriteLine(strText)

        Dim Defaultquery As String = "Select OUTL_ID, OUTL_NAME,  LONX_NUM, LATY_NUM  From OUTL where outl_id in (select outl_id from AREAS_OUTL where area_id=1)"
        Dim myPubQuery As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input query:", Defaultquery)
        Dim dtStores As DataTable = BD.QueryView(myPubQuery)
        For Each RowPub In dtStores.Rows
            strText = "     <Placemark>" & vbCrLf & _
            "     <name>" & RowPub(0).ToString.Replace("&", "and") & vbCrLf & _
                      "/" & RowPub(1) & _
            "        </name>" & _
            vbCrLf & "   <styleUrl> #My_Style</styleUrl>" & vbCrLf & _
            "     <Point>" & vbCrLf & _
            "       <coordinates>" & RowPub("lonx_num") & "," & RowPub("laty_num") & ",0</coordinates>" & vbCrLf & _
            "     </Point>" & vbCrLf & _
            "   </Placemark>"
            ST.WriteLine(strText)
        Next

        strText = "</Folder>" & _
          vbCr & "  </Document>" & vbCr & "  </kml>"
        ST.WriteLine(strText)
        ST.Close()
        MsgBox("finished creating KML...")
    End Sub

    Private Sub CheckMarketErrorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckMarketErrorsToolStripMenuItem.Click

        Dim dt_PRODS As New DataTable
        Dim RowCount As Integer
        Dim OUTL_ID As Integer
        Try


            If Model = "JPCST" Then
                dt_PRODS = BD.queryDataTable("Select OUTL.*, LK.Code_name as LK_TYPE_STORE From OUTL left join LK on(LK.BASE_CODE=Type_Business_LK and LK.LK_GRP_NAME = 'TYPE_STORE')")
            Else
                dt_PRODS = BD.queryDataTable("Select OUTL.* From OUTL")
            End If

            Dim fs As New IO.FileStream(My.Settings.SettingPermissFolder & "Quality_Control_Run " & Market_Name & " " & AssembleDate(Now) & " .CSV", IO.FileMode.Create, IO.FileAccess.Write)
            Dim ST As New StreamWriter(fs, Encoding.Unicode)
            ST.WriteLine("sep=,")

            Dim dt_logic_qc As DataTable = BD.queryDataTable("select formula,focusField,if(" & Language & " = '',ErrorMessage," & Language & ") as ErrorMessage from " & IIf(Model = "JPCST", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA") & " where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
            Dim dt_OUTL_QC As DataTable = BD.queryDataTable("select * from OUTL  order by outl_id")
            Dim dr As DataRow
            For RowCount = 0 To dt_PRODS.Rows.Count - 1
                dr = dt_PRODS.Rows(RowCount)
                If Model = "LAGAS" Then
                    If NZ(dr("Type_Of_Operation"), 6) < 5 Then
                        Dim dtTemp As DataTable = dt_PRODS.Clone
                        Dim drs As DataRow() = dt_PRODS.Select("outl_id=" & dt_PRODS.Rows(RowCount).Item("outl_id"))
                        Dim dr2 As DataRow
                        For Each dr2 In drs
                            dtTemp.ImportRow(dr2)
                        Next
                        QCONTROL_LA.LogicChecks_Lat(dtTemp)
                        For ind As Integer = 0 To QCONTROL_LA.Error_Index_Lat - 1
                            ST.WriteLine(RowCount & ", " & dr("OUTL_ID") & ", " & QCONTROL_LA.Errorlist_Lat(ind, 1) & "| " & QCONTROL_LA.Errorlist_Lat(ind, 2))
                        Next
                    End If
                ElseIf Model = "JPCST" Then
                    OUTL_ID = dr.Item("outl_id")

                    Dim Store_TypeLK As String = dr.Item("Type_Business_LK") > 0

                    If dr.Item("P1_Vol") > 0 And dr.Item("Type_Of_Operation") <> 6 And dr.Item("Type_Business_LK") <> 2 And dr.Item("Type_Business_LK") <> 3 Then
                        QCONTROL_JP.LogicChecks_Japan(dr.Item("outl_ID"), dt_logic_qc, dt_OUTL_QC)
                        For ind As Integer = 0 To QCONTROL_JP.Error_Index_JP - 1
                            ST.WriteLine(RowCount & "," & dr.Item("OUTL_ID") & "," & dr.Item("LK_TYPE_STORE") & "," & dr.Item("OUTL_ID") & "," & QCONTROL_JP.Errorlist_JP(ind, 1) & "," & QCONTROL_JP.Errorlist_JP(ind, 2))

                        Next
                    End If
                End If
            Next
            ST.Close()

            MsgBox("Error cheched has finished.")
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & RowCount & " - " & OUTL_ID)
        End Try
    End Sub

    Private Sub CkBox_Traffic_Label_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If Traffic_Overlay.Markers.Count > 0 Then
                Select Case Traffic_Overlay.Markers(0).ToolTipMode
                    Case MarkerTooltipMode.Always
                        For RowCount As Integer = 0 To Traffic_Overlay.Markers.Count - 1
                            Dim marker As GMapMarker = Traffic_Overlay.Markers(RowCount)
                            marker.ToolTipMode = MarkerTooltipMode.OnMouseOver
                        Next
                    Case Else
                        For RowCount As Integer = 0 To Traffic_Overlay.Markers.Count - 1
                            Dim marker As GMapMarker = Traffic_Overlay.Markers(RowCount)
                            marker.ToolTipMode = MarkerTooltipMode.Always
                        Next
                End Select
                DORVANEXMap.Refresh()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub ExportDataToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ImageOverlayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub SearchLatLatFromAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles _
    SearchLatLatFromAddressToolStripMenuItem.Click
        Dim dt As DataTable = BD.QueryView("select outl_id, concat( ADDRESS_1 , ' ', ADDRESS_2) from OUTL_NEW where laty_num =0   order by outl_id")
        For row As Integer = 0 To dt.Rows.Count - 1
            Me.Text = CStr(row) & " of " & CStr(dt.Rows.Count)
            Me.Refresh()
            Dim statusCode As GMap.NET.GeoCoderStatusCode = Nothing
            Dim myresultPoint As Nullable(Of GMap.NET.PointLatLng) = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(dt.Rows(row)(1), statusCode)

            If myresultPoint IsNot Nothing AndAlso statusCode = GMap.NET.GeoCoderStatusCode.OK Then
                BD.QueryUpdate("update OUTL_NEW set SIN_LAT=2, laty_num =" & myresultPoint.Value.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", lonx_num=" & myresultPoint.Value.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where outl_id=" & dt.Rows(row).Item(0))
            End If
        Next
        MsgBox("finished")
    End Sub

#End Region
    Private Sub NewComboboxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewComboboxToolStripMenuItem.Click
        Dim frm As New frmNewCombobox
        frm.Show(Me)
    End Sub
End Class
