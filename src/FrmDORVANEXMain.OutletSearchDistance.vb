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

    ''' <summary>
    ''' The chosen text is stored in the shared Utilities.Action_String, so any code reading that
    ''' field sees the latest choice.
    ''' </summary>
    Private Sub cboAction_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLogoAction.SelectedIndexChanged
        Utilities.Action_String = cboLogoAction.Text
    End Sub

    Private Sub ckbxDistCalc_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_DISTANCE.CheckedChanged
        ' isDistcalc mirrors the toggle, and the status label is shown only while distance
        ' measuring is on.
        isDistcalc = TSB_DISTANCE.Checked
        Select Case TSB_DISTANCE.Checked
            Case True
                TS_LBL_STATUS.Visible = True
            Case False
                TS_LBL_STATUS.Visible = False
        End Select
    End Sub

    Private Sub cboOutlets_Leave(sender As Object, e As EventArgs) Handles cboOutlets.Leave
    End Sub

    Private Sub cboOutlets_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cboOutlets.KeyUp
        ' Escape hides the suggestion list without rebuilding it.
        If e.KeyCode = Keys.Escape Then
            ListBox1.Visible = False
            Exit Sub
        End If
        ' Up and Down also hide the list and return before any filtering runs.
        If (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up) Then
            ListBox1.Visible = False
            Exit Sub
        End If
        ' Other navigation keys and Delete leave the list as it stands and skip the requery.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            Exit Sub
        End If

        ' Any other key rebuilds the list from tbAutoComplete. It takes rows whose word contains
        ' the typed text anywhere, sorted by word, with single quotes doubled for the DataTable
        ' filter. Each item's icon index comes from Utilities.Key_Num on the row's brand and the
        ' active product, and a null brand is passed as an empty string.
        Me.ListBox1.ImageList = ImageList1
        Me.ListBox1.Items.Clear()
        ' The same filter runs twice, once to count the matches and once to fill the list.
        Dim RowNum As Integer = tbAutoComplete.Select("word like '%" & cboOutlets.Text.Replace("'", "''") & "%'", "word asc").Count
        Dim boxWidth As Double
        For Each row In tbAutoComplete.Select("word like '%" & cboOutlets.Text.Replace("'", "''") & "%'", "word asc")
            Me.ListBox1.Items.Add(New ListBoxIconItem(row.Item("word"), Utilities.Key_Num(NZ(row.Item("brand"), ""), Utilities.Active_Product)))
        Next
        boxWidth = cboOutlets.ComboBox.DropDownWidth + 20
        ' One match shows the list at its current position and height. Zero matches leave its
        ' visibility unchanged. More than one match moves it below the combo and sizes it at 26
        ' pixels per row plus 10, capped at 26 rows. For example, 5 matches give 140 and 40
        ' matches give 26 * 26 + 10 = 686.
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
        ' OK deletes the whole tile cache folder, including subfolders. Any IO error is shown to
        ' the user and nothing else changes.
        If MessageBox.Show("Are You sure?", "Clear cache archive?(this is not revertible)", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
            Try
                IO.Directory.Delete(DORVANEXMap.CacheLocation, True)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub


    Private Sub CovexHullToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CovexHullToolStripMenuItem.Click

        ' Points come from the outlets linked to one fixed area in AREAS_OUTL and are read as
        ' latitude, then longitude.
        Dim dt As DataTable = BD.QueryView("select OUTL.outl_id, laty_num ,lonx_num from OUTL where outl_id in (select outl_id from AREAS_OUTL where area_id=113)")
        Dim PointList As New List(Of PointLatLng)
        Dim PointArrayList As New List(Of PointLatLng)
        For rowCount As Integer = 0 To dt.Rows.Count - 1
            PointList.Add(New PointLatLng(dt.Rows(rowCount).Item("laty_num"), dt.Rows(rowCount).Item("lonx_num")))
        Next
        Dim ch As New ConvexHullDORVANEX
        ' PointArrayList is empty before this call, and the polygon below is built only from what
        ' chainHull_2D puts into it. The fill uses alpha 50 of 255, so the map stays visible
        ' underneath.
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

    Private Sub BigMapMakerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BigMapMakerToolStripMenuItem1.Click
        ' The live map control is handed over, so the big-map routine works on the current map
        ' state.
        Dim bigMapProgram As New Program
        bigMapProgram.DORVANEX_BIGMap(DORVANEXMap)

    End Sub

    Private Sub SaveWindowToClicpboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' The map is rendered to an image before the dialog opens, so the saved picture is the
            ' view at click time. The inner Using disposes the image whether or not the user
            ' saves.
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
            ' Failures in rendering, the dialog or the file write all end up in this message.
            MessageBox.Show("Image failed to save: " & exp.Message, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Walks Dist_Overlay in marker order and gathers the positions of DISTANCE markers. When
    ''' polyLine already exists, its points are replaced and the map is refreshed. The polygons
    ''' overlay gets polygon if it is empty; otherwise the control recomputes polygon's local
    ''' position.
    ''' </summary>
    Sub RegenerateDistPolyLine()
        Dim points As New List(Of PointLatLng)
        For Each m In Dist_Overlay.Markers
            ' Every marker needs a Tag. The first "|" field picks the case, and markers of any
            ' other kind are left untouched.
            Dim data As String() = m.Tag.ToString().Trim().Split(("|").ToCharArray())
            Select Case data(0)
                Case "DISTANCE"
                    ' The number is points.Count before this marker is added, so the tags become
                    ' 0, 1, 2 and so on in overlay order.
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
        ' On the first call the route is only created. Points are copied into it on later calls.
        If polyLine Is Nothing Then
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

    Private Sub CkBox_Traffic_Label_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CkBox_Traffic_Label.Click
        Try
            If Traffic_Overlay.Markers.Count > 0 Then
                ' The first marker's mode decides the toggle for all of them. If it is Always,
                ' every marker switches to OnMouseOver; otherwise every marker switches to Always.
                ' An empty overlay does nothing, and errors are swallowed.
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

#End Region
End Class
