' Event handlers on the main map form that open the tool windows, switch the active product and
' tactic, blink or clear marker outlines, sync and back up the database, draw a survey boundary
' and write survey changes to a CSV file. Most handlers pass the shared DORVANEXMap control, and
' sometimes this form and its outlet combo, image list and autocomplete box, into the window they
' open. Active product and tactic state lives in the shared Utilities members. These handlers set
' that state, and the marker-loading routines read it. Database access goes through BD, using SQL
' text built in place.
Imports System.IO
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports ZALLALIA.MYBCG.NET

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        Dim FrmTactic As New Frm_View_tactic_Results
        FrmTactic.Show(Me)
    End Sub

    Private Sub ToolStripButton23_Click(sender As Object, e As EventArgs) Handles TSBtn_ProcessTac.Click

        Try
            ' Only one strategy-execution window is kept in frmEjecutarTactic. Each click replaces
            ' it with a fresh instance, and any old one that is still visible is closed first so
            ' two never run side by side.
            If frmEjecutarTactic Is Nothing Then

                frmEjecutarTactic = New Ejecutar_Estrategia
                frmEjecutarTactic.INI(DORVANEXMap, Me)
                frmEjecutarTactic.Show(Me)

            Else
                If frmEjecutarTactic.Visible Then frmEjecutarTactic.Close()

                frmEjecutarTactic = New Ejecutar_Estrategia
                frmEjecutarTactic.INI(DORVANEXMap, Me)
                frmEjecutarTactic.Show(Me)

            End If


        Catch Myex As Exception
            MsgBox(Myex.Message)
        End Try

    End Sub


    Private Sub OnePagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnePagerToolStripMenuItem.Click

        ' The outlet combo text is expected to start with the numeric ID before a slash. For
        ' example, "123/Store" splits to "123" and Val gives 123. Text with no leading digits
        ' gives 0.
        Dim tmpString() As String = cboOutlets.Text.Split("/")

        Dim tmpID As Integer = Val(tmpString(0))

        Dim frm As New frmOnePAGERprintDortavex

        frm.iniID(tmpID)

        frm.Show(Me)

    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        Dim frm As New Frm_LoadPictures_FTP
        frm.Show(Me)
    End Sub

    Private Sub TSB_CREATE_THEMATIC_MAP_Click(sender As Object, e As EventArgs) Handles TSB_CREATE_THEMATIC_MAP.Click
        Dim frm As New frm_Theme
        frm.Show()
    End Sub

    Private Sub butTactics_Click(sender As Object, e As EventArgs) Handles butTactics.Click
        Dim frm As New TACTIC_MAIN
        frm.INI(DORVANEXMap, Me, ImageList1, cboOutlets, tbAutoComplete)

        frm.Show()

    End Sub

    Private Sub TS_QUERYBYPIC_Click(sender As Object, e As EventArgs) Handles TSBtn_QuerybyPics.Click
        Dim FrmQueryBYPICS As New frmViewPicturesByQuery
        FrmQueryBYPICS.Show(Me)
    End Sub

    Private Sub TS_CKBX_ZOOMToolView_CheckStateChanged(sender As Object, e As EventArgs) Handles TS_CKBX_ZOOMToolView.CheckStateChanged
        TS_ZoomContol.Visible = TS_CKBX_ZOOMToolView.Checked
    End Sub

    Private Sub TS_LBL_ACTIVEPROD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_ACTIVEPROD.SelectedIndexChanged
        ' While the combo is data-bound, its text or value can briefly be the row object's type
        ' name instead of real data. Both guards skip that transient state.
        If cbo_ACTIVEPROD.ComboBox.Text = "System.Data.DataRowView" Then Exit Sub
        If cbo_ACTIVEPROD.ComboBox.SelectedValue Is Nothing OrElse cbo_ACTIVEPROD.ComboBox.SelectedValue.ToString = "System.Data.DataRowView" Then Exit Sub

        ' Only positive product IDs change the active product. Zero or negative values leave
        ' everything unchanged.
        If CInt(cbo_ACTIVEPROD.ComboBox.SelectedValue) > 0 Then
            Utilities.Active_Product_Name = cbo_ACTIVEPROD.ComboBox.Text
            Utilities.Active_Product = cbo_ACTIVEPROD.ComboBox.SelectedValue
            ' For user type 1 the active tactic is taken from SETTINGS.MAIN_TACTIC_ID, with NULL
            ' becoming 0. This reads Rows(0) directly, so SETTINGS must hold at least one row.
            If Utilities.ApplicationUserTypeID = 1 Then
                Utilities.Active_TACTIC_ID = NZ(BD.QueryView("Select MAIN_TACTIC_ID from SETTINGS").Rows(0)(0), 0)
            End If
            ' A positive tactic ID loads markers for that tactic and shows its description. A
            ' tactic ID missing from TACTIC falls back to the "BASE CASE" label. Zero or less
            ' loads the base markers instead.
            If Utilities.Active_TACTIC_ID > 0 Then

                Dim rstact As DataTable = BD.QueryView("Select TACTIC_DESC from TACTIC Where Tactic_ID= " & Utilities.Active_TACTIC_ID)
                If rstact.Rows.Count > 0 Then
                    TS_TXT_ACTIVE_CASE.Text = rstact.Rows(0)(0)
                Else
                    TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                End If
                Utilities.Visualize_Markers(Utilities.Active_Product, tbAutoComplete, _cboOutlets, ImageList1, , Utilities.Active_TACTIC_ID)

            Else
                TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
                Utilities.Load_Dt_OUTL_Markers(Utilities.Active_Product, tbAutoComplete, cboOutlets, ImageList1)
            End If
            TS_TXT_ACTIVE_CASE.AutoSize = True
            ' Pending UI messages are pumped first so the resized label paints before the map
            ' redraw.
            Application.DoEvents()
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
        Dim FrmNewOutlet As New OfflineMapping
        FrmNewOutlet.INI(DORVANEXMap)
        FrmNewOutlet.Show(Me)
    End Sub

    Private Sub SyncLocal_Click(sender As Object, e As EventArgs) Handles SyncLocal.Click
        Dim DORVANEXSync As New clsSync
        DORVANEXSync.OnlineToLocal()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles SynctoWeb.Click
        Dim DORVANEXSync As New clsSync
        DORVANEXSync.localToOnline()
    End Sub

    Private Sub ToolStripButton24_Click(sender As Object, e As EventArgs) Handles TSBtn_Exec_SUM.Click
        Dim FrmSummary As New FrmExecSummary
        FrmSummary.Show()

    End Sub

    ''' <summary>
    ''' Each tick of Timer1 toggles the marker outlines. At 500 ms that gives one full on/off blink
    ''' per second.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs)
        Timer1.Interval = 500
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each image marker in the outlet overlay flips between a 2-pixel black outline and none.
        ' The old pen is disposed before its reference is cleared.
        For Each m As GMapMarker In ZALLALIA.Utilities.Outlet_Overlay.Markers
            If TypeOf (m) Is GMapMarkerImage Then
                Dim marker As GMapMarkerImage = TryCast(m, GMapMarkerImage)
                If marker.OutPen Is Nothing Then
                    marker.OutPen = New Pen(Brushes.Black, 2)
                Else
                    marker.OutPen.Dispose()
                    marker.OutPen = Nothing
                End If
            End If
        Next
        DORVANEXMap.Refresh()
    End Sub


    ''' <summary>
    ''' Stops the shared blink timer and removes outlines from the markers in Utilities.objects,
    ''' disposing each pen. That overlay is not the one Timer1_Tick toggles.
    ''' </summary>
    Public Sub buttonStopBlink_Click()
        Utilities.blinkTimer.Stop()

        For Each m As GMapMarker In Utilities.objects.Markers
            If TypeOf (m) Is GMapMarkerImage Then
                Dim marker As GMapMarkerImage = TryCast(m, GMapMarkerImage)

                If marker.OutPen IsNot Nothing Then marker.OutPen.Dispose()
                marker.OutPen = Nothing


            End If
        Next
        DORVANEXMap.Refresh()
    End Sub

    Private Sub frmDORVANEXMain_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.BringToFront()
    End Sub

    Private Sub tsbExport_Click(sender As Object, e As EventArgs) Handles tsbExport.Click
        Try
            ' The export writes backup.sql into the settings folder. Only on success is that file
            ' uploaded over FTP. The remote path is SETTINGS.KML_PATH, where NULL becomes an empty
            ' string, plus the market name and a timestamp. For example, "m/" and market "X" give
            ' "m/X_Backup_<stamp>.sql".
            If BD.Export(My.Settings.SettingPermissFolder) Then
                Dim tmpMarketPath As String = NZ(BD.QueryView("select KML_PATH FROM SETTINGS").Rows(0)(0), "")


                Dim ruta As New Utility.FTP.FTPclient("ftp://ftp.example", "backup_user", "<FTP_PASSWORD>")
                ruta.Upload(My.Settings.SettingPermissFolder & "backup.sql", tmpMarketPath & Utilities.Market_Name & "_Backup_" & Utilities.AssembleDateTime(Now) & ".sql")

                MsgBox("Done")
            Else
                MsgBox("Error")
            End If

        Catch tmpEX As Exception
            MsgBox(tmpEX.Message)

        End Try
    End Sub

    Private Sub TSBnt_Unlock_Click(sender As Object, e As EventArgs) Handles TSBnt_Unlock.Click
        ' Clears the RUNNNG_TACTIC flag on every SETTINGS row.
        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")

    End Sub

    Private Sub ToolStripButton3_Click_2(sender As Object, e As EventArgs) Handles TS_btn_ClearRoutes.Click
        ' routesOverlay may not exist yet. The map is refreshed either way.
        If routesOverlay IsNot Nothing Then
            routesOverlay.Routes.Clear()
        End If
        DORVANEXMap.Refresh()
    End Sub

    Private Sub CreateSurveyAreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateSurveyAreaToolStripMenuItem.Click
        ' Takes the latitude and longitude of every outlet linked to the fixed area ID in the
        ' query. Column 0 is used as latitude and column 1 as longitude.
        Dim tmpDt As DataTable = BD.queryDataTable("Select LATY_NUM, LONX_NUM " & _
                       " From OUTL Inner Join AREAS_OUTL on OUTL.OUTL_id=AREAS_OUTL.OUTL_ID" & _
                       " Where(AREAS_OUTL.Area_ID = 101)")
        Dim Myoutlets As New List(Of PointLatLng)
        Dim c As Integer

        ' Add points to list 
        For c = 0 To tmpDt.Rows.Count - 1
            Myoutlets.Add(New PointLatLng(tmpDt.Rows(c)(0), tmpDt.Rows(c)(1)))
        Next
        Dim vertexPoints As New List(Of PointLatLng)
        ' chainHull_2D fills vertexPoints with the hull vertices of the outlet points. These
        ' become the polygon's outline.
        Dim mychain As New ConvexHullDORVANEX
        ' Construct the convex hull from the list of points. 
        mychain.chainHull_2D(Myoutlets, Myoutlets.Count, vertexPoints)

        ' Create polygon 
        Dim polygon As New GMapPolygon(vertexPoints, "SVY_T1")
        ' The fill is red at alpha 50 of 255, so the map stays visible beneath the boundary.
        polygon.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        polygon.Name = "My boundary"
        polygon.Stroke = New Pen(Color.Red, 1)
        polygon.Tag = "SVY_T1"
        polygons.Polygons.Add(polygon)
    End Sub

    Private Sub TSB_Survey_Report_Click(sender As Object, e As EventArgs) Handles TSB_Survey_Report.Click
        With New frm_SurveyReport
            .INI(DORVANEXMap)
            .Show()

        End With

        ' Ticks the outlet-squares checkbox after the report window opens.
        Ckbx_OUTL_SQUARES.Checked = True
    End Sub

    Private Sub ToolStripEx5_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)
        Dim myStreamWriter As StreamWriter = Nothing
        Try
            ' In the right join every OUTL row appears, even when it has no OUTL_ORIG row. In that
            ' case the OUTL_ORIG columns are NULL.
            Dim mydt As DataTable = BD.queryDataTable("Select * From OUTL_ORIG Right Join OUTL On OUTL.OUTL_ID=OUTL_ORIG.OUTL_ID;")
            Dim fs As FileStream = New FileStream(My.Settings.SettingPermissFolder & "Survey_Changes " + Utilities.Market_Name + " " + Utilities.AssembleDate(Now) + " .CSV", FileMode.Create, FileAccess.Write)

            ' Write the data to the file, byte by byte.
            myStreamWriter = New StreamWriter(fs, System.Text.Encoding.UTF8)
            Dim mystring As String = "           "
            For i = 0 To mydt.Rows.Count - 1

                ' Each outlet gets a header line with its ID and first surveyor. Then one line
                ' follows for each field that differs, as name, value from the later column, value
                ' from the earlier column.
                myStreamWriter.WriteLine(mydt.Rows(i)("OUTL_ID") & "," & mydt.Rows(i)("SURVEYOR1") & ",Survey, Before Survey")
                ' Column j is compared with column j + 208. The line is labelled with column j's
                ' name, so the query result must have at least 416 columns or indexing fails.
                For j = 0 To 207
                    ' LASTMODIFIED is skipped so that timestamp alone never counts as a change.
                    If mydt.Columns(j).ColumnName.ToUpper <> "LASTMODIFIED" Then
                        If mydt.Columns(j).DataType.Name = "String" Then
                            ' NULL is treated as an empty string here. So NULL against "" gives no
                            ' line, but NULL against "A" does.
                            If NZ(mydt.Rows(i)(j), "") <> NZ(mydt.Rows(i)(j + 208), "") Then
                                myStreamWriter.WriteLine("," & mydt.Columns(j).ColumnName & "," & mydt.Rows(i)(j + 208) & "," & mydt.Rows(i)(j))
                            End If

                        ElseIf mydt.Columns(j).DataType.Name = "DateTime" Then
                            ' One tmpNow value is captured per comparison so that two NULL dates
                            ' map to the same value and compare equal.
                            Dim tmpNow As Date = Now
                            If NZ(mydt.Rows(i)(j), tmpNow) <> NZ(mydt.Rows(i)(j + 208), tmpNow) Then
                                myStreamWriter.WriteLine("," & mydt.Columns(j).ColumnName & "," & mydt.Rows(i)(j + 208) & "," & mydt.Rows(i)(j))
                            End If
                        Else
                            ' Other types treat NULL as 0. So NULL against 0 gives no line, while
                            ' NULL against 5 does.
                            If NZ(mydt.Rows(i)(j), 0) <> NZ(mydt.Rows(i)(j + 208), 0) Then
                                myStreamWriter.WriteLine("," & mydt.Columns(j).ColumnName & "," & mydt.Rows(i)(j + 208) & "," & mydt.Rows(i)(j))
                            End If
                        End If
                    End If


                Next

            Next

            myStreamWriter.Close()
            MsgBox("Finished...")
        Catch tmoEx As Exception
            MsgBox(tmoEx.Message)
        Finally
            ' Closes the writer again if an exception skipped the earlier Close. Closing the
            ' writer also closes the file stream.
            If myStreamWriter IsNot Nothing Then myStreamWriter.Close()
        End Try

    End Sub

    Private Sub ToolStripButton4_Click_1(sender As Object, e As EventArgs) Handles butcompareJP.Click

        ' Uses the same ID parsing as the one-pager item. The window is switched to historic mode
        ' before it is shown.
        Dim tmpString() As String = cboOutlets.Text.Split("/")

        Dim tmpID As Integer = Val(tmpString(0))

        Dim frm As New frmOnePAGER_JP

        frm.iniID(tmpID)
        frm.set_is_Historic()
        frm.Show()

    End Sub

    Private Sub ToolStripCheckBox2_Click(sender As Object, e As EventArgs) Handles TS_CHECK_Production.Click
        MenuStrip1.Visible = TS_CHECK_Production.Checked
    End Sub

End Class
