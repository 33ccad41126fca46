' Handlers for the main map form's ribbon buttons and menu items. Most of them open another form
' and pass it the shared map DORVANEXMap, and often this form as well. The rest work directly
' through BD and the file system: they write a KML file of area polygons, a CSV of survey changes
' and renamed photo copies, upload a database backup by FTP, and reset a SETTINGS flag. The
' product combo handler sets the shared Active_Product and Active_TACTIC_ID before redrawing
' markers. The timer and blink handlers toggle outline pens on image markers in the map overlays.
Imports System.Data.SqlClient
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Threading
Imports System.Text
Imports Syncfusion.WinForms.Controls
Imports Syncfusion.Windows.Forms.Tools

Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub SetGoogleAddressByLatLonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetGoogleAddressByLatLonToolStripMenuItem.Click
        Dim FRM As New frmGoogleAddress
        FRM.ShowDialog()
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        Dim F As New Frm_View_tactic_Results
        F.Show(Me)
    End Sub
    ''' <summary>
    ''' frmEjecutarTactic always ends up holding a new window. If one already exists and is visible,
    ''' it is closed first. Either way, a fresh instance is initialised with the map and this form,
    ''' then shown owned by this form. Any exception is reported in a message box.
    ''' </summary>
    Private Sub ToolStripButton23_Click(sender As Object, e As EventArgs) Handles TSBtn_ProcessTac.Click
        Try
            If frmEjecutarTactic Is Nothing Then
                frmEjecutarTactic = New Ejecutar_Estrategia
                frmEjecutarTactic.INI(DORVANEXMap, Me)
                frmEjecutarTactic.Show(Me)
            Else
                If frmEjecutarTactic.Visible() = True Then
                    frmEjecutarTactic.Close()
                End If

                frmEjecutarTactic = New Ejecutar_Estrategia
                frmEjecutarTactic.INI(DORVANEXMap, Me)
                frmEjecutarTactic.Show(Me)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub OnePagerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnePagerToolStripMenuItem.Click

        ' The outlet combo text is expected to begin with the outlet ID before a slash. Val reads
        ' the leading digits, so "125/Shop" gives 125, and empty or non-numeric text gives 0.
        Dim st() As String = cboOutlets.Text.Split("/")
        Dim outletId As Integer = Val(st(0))

        Dim a As New frmOnePAGERprintDortavex
        a.iniID(outletId)
        a.Show(Me)

    End Sub

    ''' <summary>
    ''' Writes POLYGONE.kml in the settings folder, with one Placemark polygon per area whose level2
    ''' is like ' LIMA'. Rows are ordered by area name and then SeqNum, so each area's vertices
    ''' arrive together and in sequence.
    ''' </summary>
    Private Sub CreateKmlFromAREASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateKmlFromAREASToolStripMenuItem.Click
        'template
        'file header
        Dim fi As New System.IO.FileStream(My.Settings.SettingPermissFolder & "POLYGONE.kml", IO.FileMode.Create, IO.FileAccess.Write)
        Dim sw As New System.IO.StreamWriter(fi, System.Text.Encoding.UTF8)
        Dim kmlfile As String
        kmlfile = "<?xml version=""1.0"" encoding=""utf-8""?>  " & _
                    "<kml xmlns=""http://www.opengis.net/kml/2.2"">  " & _
                    "<Document>  " & _
                    "<name>DORVANEX</name> "
        sw.WriteLine(kmlfile)

        'body
        'area fechcing 
        Dim dt As System.Data.DataTable = BD.QueryView("select Area_Name,Lat,Lon,SeqNum from AREAS inner join AREAS_COORDINATES on AREAS_COORDINATES.area_id=AREAS.area_id where AREAS.level2 like ' LIMA' order by Area_Name,SeqNum ")
        Dim AreaTracking As String = ""
        Dim PuntTrack As Integer = 0

        ' A change in Area_Name closes the previous Placemark and opens a new one. The close is
        ' skipped for the first area, because PuntTrack is still 0 and no coordinates have been
        ' written yet.
        For Each dr In dt.Rows
            If AreaTracking <> dr("Area_Name") Then
                AreaTracking = dr("Area_Name")
                If PuntTrack = 0 Then
                Else
                    kmlfile = "   " & "</coordinates>    " & vbCr & _
                                "  " & "</LinearRing>     " & vbCr & _
                                "  " & "</outerBoundaryIs>      " & vbCr & _
                                "  " & "</Polygon>  " & vbCr & _
                                "  " & "</Placemark>      "
                    sw.WriteLine(kmlfile)
                End If
                'placemark attributes

                kmlfile = " <Placemark> " & vbCr & _
                        "     " & "<name>" & AreaTracking & "</name>      " & vbCr & _
                        "     " & "<Style>     " & vbCr & _
                        "     " & "<PolyStyle> " & vbCr & _
                        "     " & "<color>7fff8080</color> " & vbCr & _
                        "     " & "</PolyStyle>      " & vbCr & _
                        "     " & "</Style>    " & vbCr & _
                        "     " & "<Region>    " & vbCr & _
                        "     " & "</Region>   " & vbCr & _
                        "     " & "<Polygon>   " & vbCr & _
                        "     " & "<outerBoundaryIs> " & vbCr & _
                        "     " & "<LinearRing>      " & vbCr & _
                        "     " & "<coordinates>     "
                sw.WriteLine(kmlfile)
            End If
            PuntTrack = PuntTrack + 1

            ' KML wants longitude before latitude, so a row with Lat -12.05 and Lon -77.04 is
            ' written as "-77.04,-12.05 ".
            kmlfile = dr("lon") & "," & dr("lat") & " "
            sw.WriteLine(kmlfile)
        Next
        ' Closes the last area's polygon and the document. This runs once after the loop, whatever
        ' the number of rows.
        kmlfile = "   " & "</coordinates>    " & vbCr & _
                          "   " & "</LinearRing>     " & vbCr & _
                          "   " & "</outerBoundaryIs>      " & vbCr & _
                          "   " & "</Polygon>  " & vbCr & _
                          "   " & "</Placemark>      " & vbCr & _
                          "   " & "</Document> " & _
                          "</kml>      "

        sw.WriteLine(kmlfile)
        ' Closing the StreamWriter also flushes and closes the FileStream beneath it.
        sw.Close()
        MsgBox("finished")
    End Sub


    Private Sub OffLineMappingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffLineMappingToolStripMenuItem.Click
        Dim F As New FrmOutletsControl_deprecated
        F.INI(DORVANEXMap)
        F.Show(Me)

    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        Dim F As New Frm_LoadPictures_FTP
        F.Show(Me)
    End Sub

    Private Sub TSB_CREATE_THEMATIC_MAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_CREATE_THEMATIC_MAP.Click
        Dim a As New frm_Theme
        a.Show()
    End Sub

    Private Sub butTactics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTactics.Click
        Dim F As New TACTIC_MAIN
        F.INI(DORVANEXMap, Me, ImageList1, cboOutlets, tbAutoComplete)
        F.Show()

    End Sub

    Private Sub TS_QUERYBYPIC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtn_QuerybyPics.Click
        Dim FRM As New frmViewPicturesByQuery
        FRM.Show(Me)
    End Sub

    Private Sub TS_CKBX_ZOOMToolView_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TS_CKBX_ZOOMToolView.CheckStateChanged
        TS_ZoomContol.Visible = TS_CKBX_ZOOMToolView.Checked
    End Sub
    ''' <summary>
    ''' While the combo is being bound, Text or SelectedValue can still be the DataRowView type name
    ''' rather than a product. Such events are ignored.
    ''' </summary>
    Private Sub TS_LBL_ACTIVEPROD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo_ACTIVEPROD.SelectedIndexChanged
        If cbo_ACTIVEPROD.ComboBox.Text = "System.Data.DataRowView" Then Exit Sub
        If cbo_ACTIVEPROD.ComboBox.SelectedValue.ToString = "System.Data.DataRowView" Then Exit Sub


        ' Only a positive product ID changes the active product and redraws markers.
        If CInt(cbo_ACTIVEPROD.ComboBox.SelectedValue) > 0 Then
            Active_Product_Name = cbo_ACTIVEPROD.ComboBox.Text
            Active_Product = cbo_ACTIVEPROD.ComboBox.SelectedValue


            ' For user type 2, the tactic comes from SETTINGS.MAIN_TACTIC_ID, with NZ turning null
            ' into 0. This replaces any existing Active_TACTIC_ID. Other user types keep the
            ' current value.
            If ApplicationUserTypeID = 2 Then
                Active_TACTIC_ID = NZ(BD.QueryView("select MAIN_TACTIC_ID from SETTINGS").Rows(0).Item(0), 0)
            End If
            'validar tactic ejecutada
            If Active_TACTIC_ID > 0 Then
                'Ejecutar despliegue de la tactic
                TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Active_TACTIC_ID).Rows(0).Item(0)
                ' With a tactic set, the case label shows the tactic's description and markers are
                ' drawn for that tactic.
                Visualize_Markers(Active_Product, tbAutoComplete, _cboOutlets, ImageList1, , Active_TACTIC_ID)

            Else
                'cargar outlets producto
                TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                ' With no tactic, markers are loaded for the product's base case.
                Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1)

            End If
            TS_TXT_ACTIVE_CASE.AutoSize = True
            ' DoEvents lets the resized label and pending paints run before the map is repainted.
            System.Windows.Forms.Application.DoEvents()
            DORVANEXMap.Refresh()



        End If
    End Sub
    Private Sub ExitToolStripButton54_Click_1(sender As Object, e As EventArgs) Handles ExitToolStripButton54.Click
        FrmStart.Close()
    End Sub

    Private Sub TSckbxQuickPanel(sender As Object, e As EventArgs) Handles ToolStripCheckBox1.CheckStateChanged
        RibbonControlAdv1.QuickPanelVisible = ToolStripCheckBox1.Checked
    End Sub

    Private Sub TSBtn_OfflineMapping_Click(sender As Object, e As EventArgs) Handles TSBtn_OfflineMapping.Click
        Dim F As New OfflineMapping
        F.INI(DORVANEXMap)
        F.Show(Me)
    End Sub

    Private Sub SyncLocal_Click(sender As Object, e As EventArgs) Handles SyncLocal.Click
        Dim S As New clsSync
        S.OnlineToLocal()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles SynctoWeb.Click
        Dim S As New clsSync
        S.localToOnline()


    End Sub

    Private Sub ToolStripButton24_Click(sender As Object, e As EventArgs) Handles TSBtn_Exec_SUM.Click
        Dim FRM As New FrmExecSummary
        FRM.Show()
    End Sub

    ''' <summary>
    ''' A 500 ms interval makes Timer1_Tick toggle the marker outlines twice a second.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs)
        Timer1.Interval = 500
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Each tick flips the outline of every image marker in Outlet_Overlay. A marker without a pen
    ''' gets a 2-pixel black pen; a marker with one has it disposed and cleared. Repainting the map
    ''' after each flip makes the markers blink.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        For Each x In Outlet_Overlay.Markers
            If TypeOf x Is MYBCG.NET.GMapMarkerImage Then
                Dim mm As MYBCG.NET.GMapMarkerImage = x

                If mm.OutPen Is Nothing Then
                    mm.OutPen = New Pen(Brushes.Black, 2)
                Else
                    mm.OutPen.Dispose()
                    mm.OutPen = Nothing
                End If

            End If
        Next

        DORVANEXMap.Refresh()
    End Sub
    ''' <summary>
    ''' Stops blinkTimer and clears the outline pen of each image marker in the objects overlay,
    ''' disposing any pen before dropping it. The final repaint leaves every marker unoutlined.
    ''' </summary>
    Public Sub buttonStopBlink_Click()
        blinkTimer.Stop()

        For Each x In objects.Markers
            If TypeOf x Is MYBCG.NET.GMapMarkerImage Then
                Dim mm As MYBCG.NET.GMapMarkerImage = x
                If mm.OutPen IsNot Nothing Then mm.OutPen.Dispose()
                mm.OutPen = Nothing
            End If
        Next

        DORVANEXMap.Refresh()
    End Sub
    Private Sub frmDORVANEXMain_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' The FTP upload happens only when BD.Export reports success for the settings folder. The
    ''' uploaded backup.sql is named with the market name, "_Backup_" and a timestamp.
    ''' </summary>
    Private Sub tsbExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExport.Click
        Try

            'Backup Database Relational structure
            If BD.Export(My.Settings.SettingPermissFolder) Then


                ' A null KML_PATH becomes an empty string, so the remote name then has no folder
                ' prefix.
                Dim strPath As String = NZ(BD.QueryView("select KML_PATH FROM SETTINGS").Rows(0).Item(0), "")


                Dim FTP As New ZALLALIA.Utility.FTP.FTPclient("ftp://files.example", "FTP_USER", "FTP_PASSWORD")

                FTP.Upload(My.Settings.SettingPermissFolder & "backup.sql", strPath & Market_Name & "_Backup_" & AssembleDateTime(Now) & ".sql")

                MsgBox("Done")

            Else
                MsgBox("Error")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub TSBnt_Unlock_Click(sender As Object, e As EventArgs) Handles TSBnt_Unlock.Click
        ' Sets RUNNNG_TACTIC back to 0 for every SETTINGS row.
        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")

    End Sub

    ''' <summary>
    ''' routesOverlay may not exist yet, so the routes are cleared only when it does. The map is
    ''' refreshed in either case.
    ''' </summary>
    Private Sub ToolStripButton3_Click_2(sender As Object, e As EventArgs) Handles TS_btn_ClearRoutes.Click
        If routesOverlay IsNot Nothing Then
            routesOverlay.Routes.Clear()
        End If
        DORVANEXMap.Refresh()

    End Sub

    ''' <summary>
    ''' Builds the convex hull of the outlets linked to area 101 and adds it to the polygons overlay
    ''' as a red boundary tagged SVY_T1.
    ''' </summary>
    Private Sub CreateSurveyAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateSurveyAreaToolStripMenuItem.Click
        Dim dt1 As System.Data.DataTable = BD.queryDataTable("Select LATY_NUM, LONX_NUM  From OUTL Inner Join AREAS_OUTL on OUTL.OUTL_id=AREAS_OUTL.OUTL_ID Where(AREAS_OUTL.Area_ID = 101)")
        Dim outletPoints As New List(Of GMap.NET.PointLatLng)
        For i As Integer = 0 To dt1.Rows.Count - 1
            ' Column 0 is LATY_NUM and column 1 is LONX_NUM, which matches PointLatLng's
            ' latitude-then-longitude order.
            outletPoints.Add(New PointLatLng(dt1.Rows(i)(0), dt1.Rows(i)(1)))
        Next

        Dim vertexPoints As New List(Of PointLatLng)
        Dim convexHull As New ConvexHullDORVANEX
        ' vertexPoints is filled by chainHull_2D from the outlet points and their count, and then
        ' becomes the polygon's outline.
        convexHull.chainHull_2D(outletPoints, outletPoints.Count, vertexPoints)

        Dim pl As New GMap.NET.WindowsForms.GMapPolygon(vertexPoints, "SVY_T1")
        ' An alpha of 50 out of 255 keeps the fill mostly transparent, so the map stays visible
        ' beneath it.
        pl.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        pl.Name = "My boundary"
        pl.Stroke = New Pen(Color.Red, 1)
        pl.Tag = "SVY_T1"
        polygons.Polygons.Add(pl)
    End Sub

    Private Sub TSB_Survey_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Survey_Report.Click
        With New frm_SurveyReport
            .INI(DORVANEXMap)
            .Show()
        End With
        Ckbx_OUTL_SQUARES.Checked = True

    End Sub


    ''' <summary>
    ''' Copies photos from the settings folder into its Work subfolder, renamed from the client
    ''' outlet ID to the internal outl_id. For example, "4521 (Copy).jpg" reduces to "4521". If
    ''' CLNT_OUTL_ID 4521 maps to outl_id 17, the file is copied to Work\17A.JPG.
    ''' </summary>
    Private Sub RenamePhotosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenamePhotosToolStripMenuItem.Click
        'To rename that gave issues to be uploaded 
        Dim sPhotosPath As String = My.Settings.SettingPermissFolder
        Dim dir As New IO.DirectoryInfo(sPhotosPath)
        Dim item As IO.FileInfo
        Dim items() As IO.FileInfo = dir.GetFiles
        Dim dt As System.Data.DataTable

        dt = BD.QueryView("select outl_id, CLNT_OUTL_ID from OUTL Order by OUTL_ID")
        For Each item In items
            Dim nombre As String = item.Name
            ' Only the exact ".JPG" or ".jpg" endings are stripped. Files with other extensions
            ' keep their full name, fail IsNumeric and are not copied.
            If nombre.Substring(nombre.Length - 4, 4) = ".JPG" Then
                nombre = nombre.Replace(".JPG", "").Trim

            ElseIf nombre.Substring(nombre.Length - 4, 4) = ".jpg" Then
                nombre = nombre.Replace(".jpg", "").Trim

            End If

            nombre = nombre.Replace("(Copy)", "").Trim


            If IsNumeric(nombre) Then
                ' nombre has passed IsNumeric, so it goes into the filter as a bare number.
                Dim dr() As DataRow = dt.Select("CLNT_OUTL_ID = " & nombre)
                If dr.Count > 0 Then

                    Dim outl_id As Integer = dr(0).Item("outl_id")
                    Try

                        ' File.Copy does not overwrite an existing file. A second photo for the
                        ' same outlet therefore fails here and is copied with suffix B instead.
                        System.IO.File.Copy(item.FullName, Trim(sPhotosPath & "Work\" & outl_id.ToString & "A.JPG"))
                    Catch ex As Exception
                        System.IO.File.Copy(item.FullName, Trim(sPhotosPath & "Work\" & outl_id.ToString & "B.JPG"))
                    End Try


                End If
            End If

        Next
        MsgBox("done")
    End Sub

    Private Sub TCDataEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCDataEntryToolStripMenuItem.Click

    End Sub
    ''' <summary>
    ''' Writes a CSV listing, for each outlet, the columns whose surveyed value differs from the
    ''' value before the survey. The right join keeps every OUTL row, even those without an
    ''' OUTL_ORIG row. The code assumes OUTL_ORIG's columns come first and that both tables have 208
    ''' columns in the same order. Column i of the original then pairs with column i+208 of the
    ''' current table.
    ''' </summary>
    Private Sub ToolStripEx5_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

        Try
            Dim dtRET As System.Data.DataTable = BD.queryDataTable("Select * From OUTL_ORIG Right Join OUTL On OUTL.OUTL_ID=OUTL_ORIG.OUTL_ID;")

            Dim fi As New System.IO.FileStream(My.Settings.SettingPermissFolder & "Survey_Changes " & Market_Name & " " & AssembleDate(Now) & " .CSV", IO.FileMode.Create, IO.FileAccess.Write)
            Dim sw As New System.IO.StreamWriter(fi, System.Text.Encoding.UTF8)
            Dim str As String = "           "
            For P As Integer = 0 To dtRET.Rows.Count - 1
                ' Header line for one outlet: its ID, its SURVEYOR1 value, and the labels for the
                ' two value columns that follow.
                sw.WriteLine(dtRET.Rows(P).Item("OUTL_ID") & "," & dtRET.Rows(P).Item("SURVEYOR1") & ",Survey, Before Survey")
                For index As Integer = 0 To 207

                    ' LASTMODIFIED is left out of the comparison, so changes to it are never
                    ' reported.
                    If Not dtRET.Columns(index).ColumnName.ToUpper = "LASTMODIFIED" Then
                        If dtRET.Columns(index).DataType.Name = "String" Then
                            ' Nulls are replaced by a type-specific default before comparing: ""
                            ' for strings, Now for dates and 0 otherwise. A null original and an
                            ' empty current string therefore count as equal and produce no line.
                            If NZ(dtRET.Rows(P).Item(index), "") <> NZ(dtRET.Rows(P).Item(index + (208)), "") Then
                                ' Each change line has an empty first field, then the column name,
                                ' the surveyed value and the original value. This matches the
                                ' header's "Survey, Before Survey" order.
                                sw.WriteLine("," & dtRET.Columns(index).ColumnName & "," & dtRET.Rows(P).Item(index + (208)) & "," & dtRET.Rows(P).Item(index))
                            End If
                        ElseIf dtRET.Columns(index).DataType.Name = "DateTime" Then
                            If NZ(dtRET.Rows(P).Item(index), Now) <> NZ(dtRET.Rows(P).Item(index + (208)), Now) Then
                                sw.WriteLine("," & dtRET.Columns(index).ColumnName & "," & dtRET.Rows(P).Item(index + (208)) & "," & dtRET.Rows(P).Item(index))
                            End If
                        Else
                            If NZ(dtRET.Rows(P).Item(index), 0) <> NZ(dtRET.Rows(P).Item(index + (208)), 0) Then
                                sw.WriteLine("," & dtRET.Columns(index).ColumnName & "," & dtRET.Rows(P).Item(index + (208)) & "," & dtRET.Rows(P).Item(index))
                            End If
                        End If
                    End If

                Next
            Next
            sw.Close()
            MsgBox("Finished...")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Parses the outlet ID from the combo the same way as the one-pager handler. set_is_Historic
    ''' is called before Show, so the form opens in historic mode.
    ''' </summary>
    Private Sub ToolStripButton4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butcompareJP.Click


        Dim st() As String = cboOutlets.Text.Split("/")
        Dim outletId As Integer = Val(st(0))

        Dim a As New frmOnePAGER_JP
        a.iniID(outletId)
        a.set_is_Historic()
        a.Show()

    End Sub

    Private Sub HPXLSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HPXLSToolStripMenuItem.Click
        Create_XLS_Colombia()
    End Sub

    Private Sub PowerPointHPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PowerPointHPToolStripMenuItem.Click
        Generate_POWERPOINT(DORVANEXMap)
    End Sub
    Private Sub ToolStripCheckBox2_Click(sender As Object, e As EventArgs) Handles TS_CHECK_Production.Click
        ' The classic menu strip is visible only while the production check box is checked.
        MenuStrip1.Visible = TS_CHECK_Production.Checked
    End Sub

End Class
