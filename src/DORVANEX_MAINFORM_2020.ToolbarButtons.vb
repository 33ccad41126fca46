' Adds the main form's toolbar and menu handlers, which mostly open tool forms and hand them the
' shared DORVANEXMap, overlays or the current outlet and tactic. Other handlers read and update
' tables through BD. They redraw demand areas and convex-hull boundaries on overlays, estimate or
' reset demographic values in table D, and export and upload backups. They also translate the UI
' and close all other forms when switching markets. State is shared through the form's fields,
' such as the overlays, Active_TACTIC_ID, cboOutlets and Demographic_ToEstimate.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports MySql.Data.MySqlClient

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub CreateSurveyAreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateSurveyAreaToolStripMenuItem.Click
        ' Loads the latitude and longitude of every outlet linked to area 101; column 0 is
        ' latitude and column 1 is longitude, matching the PointLatLng constructor below.
        Dim AreaView As DataTable = BD.queryDataTable("Select LATY_NUM, LONX_NUM  From OUTL Inner Join AREAS_OUTL on OUTL.OUTL_id=AREAS_OUTL.OUTL_ID Where(AREAS_OUTL.Area_ID = 101)")
        Dim polygon As List(Of PointLatLng) = New List(Of PointLatLng)
        For i As Integer = 0 To AreaView.Rows.Count - 1
            Dim point As PointLatLng = New PointLatLng(AreaView.Rows(i)(0), AreaView.Rows(i)(1))
            polygon.Add(point)
        Next

        Dim Area_Hull As List(Of PointLatLng) = New List(Of PointLatLng)
        Dim convex As ConvexHullDORVANEX = New ConvexHullDORVANEX()
        ' The hull is written into Area_Hull, which is passed in as an output list, so the outlets
        ' become one boundary polygon.
        convex.chainHull_2D(polygon, polygon.Count, Area_Hull)

        Dim pgn As GMap.NET.WindowsForms.GMapPolygon = New GMapPolygon(Area_Hull, "SVY_T1")
        pgn.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        pgn.Name = "My boundary"
        pgn.Stroke = New Pen(Color.Red, 1)
        pgn.Tag = "SVY_T1"
        ' The hull polygon goes into the polygons overlay with a translucent red fill (alpha 50)
        ' and a 1-pixel red outline.
        polygons.Polygons.Add(pgn)


    End Sub

    Private Sub TS_btn_ImportFiles_Click(sender As Object, e As EventArgs)


        Dim photo_loader As New Frm_LoadPictures_FTP()
        photo_loader.Show(Me)
    End Sub


    Private Sub TSB_Survey_Report_Click(sender As Object, e As EventArgs)
        Dim survey_report As New frm_SurveyReport
        With survey_report
            ' INI gives the report the shared map before it is shown; the outlet squares checkbox
            ' is then switched on for the report.
            .INI(DORVANEXMap)
            .Show()
        End With
        Ckbx_OUTL_SQUARES.Checked = True

    End Sub

    Private Sub TS_CKBX_Production_Click(sender As Object, e As EventArgs)
        ' The menu strip is visible only while the production toggle is checked.
        MenuStrip1.Visible = TS_CHECK_Production.Checked
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim point As DataTable
        ' Fetches the coordinates of the demand row being estimated; Rows(0) below requires that
        ' this ID exists in D.
        Dim query As String = "Select LATY_NUM,LONX_NUM FROM D Where DMD_ID='" & MySqlHelper.EscapeString(Demographic_ToEstimate) & "';"
        point = BD.QueryView(query)

        Dim point_lat As Double = point.Rows(0)(0)
        Dim Point_lng As Double = point.Rows(0)(1)

        Dim suma As DataTable = Nothing
        ' Averages income, households, population and autos over other rows of D with income above
        ' zero. The GETDISTANCE result is divided by 1.609344, times 1000, and must be under 50; a
        ' result of 0.05 gives about 31.07, which passes. Str keeps a period as the decimal
        ' separator whatever the culture.
        suma = BD.queryDataTable("Select round(Avg(MED_HH_INC_AMT),0),round(avg(HSEHLD_CNT),0), round(avg(POpulation_CNT),0), round(avg(AUTO_CNT),0) From D Where " _
                                   & "(GETDISTANCE(" & Str(point_lat) & "," & Str(Point_lng) & ",LATY_NUM,LONX_NUM)/ 1.609344*1000) < 50 " _
                                   & "and MED_HH_INC_AMT>0 and DMD_ID<>'" & MySqlHelper.EscapeString(Demographic_ToEstimate) & "';")


        ' Avg over no matching rows yields NULL, so the target row is left unchanged when it has
        ' no qualifying neighbours.
        If Not IsDBNull(suma.Rows(0)(0)) Then
            BD.QueryUpdate("Update D Set MED_HH_INC_AMT=" & suma.Rows(0)(0) & ", HSEHLD_CNT=" & suma.Rows(0)(1) & ", POpulation_CNT=" & suma.Rows(0)(2) & ", AUTO_CNT=" & suma.Rows(0)(3) & " Where DMD_ID='" & MySqlHelper.EscapeString(Demographic_ToEstimate) & "';")
        End If
    End Sub

    Private Sub ChangesToRectangleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangesToRectangleToolStripMenuItem.Click

        Dim selectedArea As RectLatLng?
        selectedArea = New RectLatLng()
        selectedArea = DORVANEXMap.SelectedArea

        ' SelectedArea is empty until the user drags a region while holding ALT, as the message
        ' says.
        If (selectedArea.Value.IsEmpty) Then
            MessageBox.Show("Select desired map area by holding ALT", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else



            ' Builds the selection's four corners in order top-left, bottom-left, bottom-right,
            ' top-right. Lat is the top edge and Lng the left edge. For example Lat 10, Lng 20,
            ' HeightLat 1, WidthLng 2 gives (10,20), (9,20), (9,22), (10,22).
            Dim polygon As List(Of PointLatLng) = New List(Of PointLatLng)

            polygon.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat),
            Double.Parse(DORVANEXMap.SelectedArea.Lng)))

            polygon.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat),
            Double.Parse(DORVANEXMap.SelectedArea.Lng)))

            polygon.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat),
            Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))

            polygon.Add(New PointLatLng(Double.Parse(DORVANEXMap.SelectedArea.Lat), Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng)))
            ' Multiplier table indexed by the factor row's MED_HH_INC_AMT, so that value must fall
            ' between 0 and 12.
            Dim median() As Double = {0, 0.1009, 0.1266, 0.189, 0.291, 0.599, 0.93, 1.195, 1.244, 1.3, 1.4, 1.5, 1.65}
            Dim auto As Single = 0
            ' One factor row from D_Update_FACTORS feeds every update below, so every demand area
            ' inside the rectangle gets the same income, household and population values.
            Dim data_medians As DataTable = BD.queryDataTable("Select MED_HH_INC_AMT, HSEHLD_CNT, POpulation_CNT, AUTO_CNT From D_Update_FACTORS; ")


            For Each m As GMapMarker In Demographics_Overlay.Markers

                Dim tagData As Object = m.Tag
                ' Only markers whose position lies inside the four-corner polygon are updated.
                If IsPointInPolygon(polygon, New PointLatLng(Double.Parse(m.Position.Lat), Double.Parse(m.Position.Lng))) Then
                    ' Marker tags are "|"-separated, and the second field is the DMD_ID used in
                    ' the WHERE clause.
                    Dim sp() As String = tagData.ToString().Trim().Split("|"c)
                    ' Buckets the factor income into the random spread for AUTO_CNT: up to 2 gives
                    ' 1, above 2 to 5 gives 3, above 5 to 9 gives 4, above 9 gives 5.
                    If data_medians.Rows(0)("MED_HH_INC_AMT") <= 2 Then
                        auto = 1
                    ElseIf data_medians.Rows(0)("MED_HH_INC_AMT") > 2 And data_medians.Rows(0)("MED_HH_INC_AMT") <= 5 Then
                        auto = 3
                    ElseIf data_medians.Rows(0)("MED_HH_INC_AMT") > 5 And data_medians.Rows(0)("MED_HH_INC_AMT") <= 9 Then
                        auto = 4
                    ElseIf data_medians.Rows(0)("MED_HH_INC_AMT") > 9 Then
                        auto = 5
                    End If


                    Dim QUERY As String
                    ' MySQL assigns single-table UPDATE columns left to right, so HSEHLD_CNT
                    ' inside ROUND is the value just set. With factor income 3 and households 100,
                    ' AUTO_CNT = ROUND(3*RAND() + 100*0.189), a whole number from 19 to 22.
                    QUERY = "Update D Set MED_HH_INC_AMT=" & data_medians.Rows(0)("MED_HH_INC_AMT") & ", HSEHLD_CNT=" & data_medians.Rows(0)("HSEHLD_CNT") & ", POpulation_CNT=" & data_medians.Rows(0)("Population_CNT") & ", AUTO_CNT=ROUND(" & auto & "* RAND() + HSEHLD_CNT*" & median(data_medians.Rows(0)("MED_HH_INC_AMT")).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")" & " Where DMD_ID='" & MySqlHelper.EscapeString(sp(1)) & "';"

                    BD.QueryUpdate(QUERY)

                End If


            Next
            ' Shown once after the loop, however many markers matched.
            MsgBox("All demand areas have been updated!")
        End If



    End Sub

    Private Sub OutReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OutReviewToolStripMenuItem.Click


        Dim FORMA As New OUTLET_REVIEW
        With FORMA
            ' The review form is given the last clicked outlet through both setters before it
            ' becomes visible.
            .Hide()
            .setselectedEDS_ID(Outlet_Clicked)

            .iniID(Outlet_Clicked, DORVANEXMap)
            .Show()
        End With


    End Sub

    Private Sub TsbAnalisys_Click(sender As Object, e As EventArgs)
        Dim FORMA As New Frm_Query_Tactic
        With FORMA
            ' The active tactic, image list and map are assigned before Show so the form has them
            ' when it opens.
            ._TACTIC_ID = Active_TACTIC_ID
            ._ImageList = ImageList1
            ._MyMap = DORVANEXMap
            .Show()
        End With
    End Sub

    Private Sub TsbFacMerch_Click(sender As Object, e As EventArgs)
        Dim FORMA As New Frm_FAC_MERCH
        FORMA.Show()
    End Sub

    Private Sub TS_Btn_Routing_Click(sender As Object, e As EventArgs)
        Dim Location As New frm_Routing
        ' INI receives the map and this form before the routing window is shown as an owned
        ' window.
        Location.INI(DORVANEXMap, Me)

        Location.Show(Me)
    End Sub

    Private Sub HelpToolStripButton43_Click(sender As Object, e As EventArgs)
        Try
            ' Opens the help page with the shell's default handler; any launch failure only shows
            ' a message.
            System.Diagnostics.Process.Start("https://planner-help.example/Planner/HELP/")
        Catch ex As Exception
            MsgBox("Help could not be initialized.")
        End Try
    End Sub

    Private Sub AboutToolStripButton50_Click(sender As Object, e As EventArgs)
        Dim FORMA As New frmAbout
        FORMA.Show()
    End Sub

    Private Sub ButTactics_Click(sender As Object, e As EventArgs)
        Dim FORMA As New TACTIC_MAIN
        ' Passes the map, this form, the image list, the outlet combo and the autocomplete box so
        ' the tactics form can work on them directly.
        FORMA.INI(DORVANEXMap, Me, ImageList1, cboOutlets, tbAutoComplete)
        FORMA.Show()
    End Sub

    Private Sub TS_btn_CompareJP_Click(sender As Object, e As EventArgs)
        ' The outlet text is "id/..." and Val reads its leading number, giving 0 when the first
        ' part has no digits.
        Dim array() As String = cboOutlets.Text.Split("/")
        Dim outl_id As Integer = Val(array(0))
        Dim j_p As New frmOnePAGER_JP
        j_p.iniID(outl_id)
        j_p.set_is_Historic()
        j_p.Show()
    End Sub

    Private Sub TS_QUERYBYPIC_Click(sender As Object, e As EventArgs)
        Dim photoView As New frmViewPicturesByQuery
        photoView.Show(Me)
    End Sub

    Private Sub TSBTN_QUERY_Click(sender As Object, e As EventArgs)
        Dim query As New Frm_NewQuery
        With query
            .StartPosition = FormStartPosition.CenterParent
            .Show(Me)
            ' INI runs after Show here, so the query form is already on screen when it receives
            ' the map.
            .INI(DORVANEXMap)
        End With


    End Sub

    Private Sub CopytoClipboard_Click(sender As Object, e As EventArgs)
        Try
            ' Clears the clipboard before placing a snapshot of the current map view on it.
            Clipboard.Clear()
            Clipboard.SetImage(DORVANEXMap.ToImage)
        Catch ex As Exception
            MessageBox.Show("Image failed: " + ex.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub TSBnt_Unlock_Click(sender As Object, e As EventArgs)
        ' The update has no WHERE clause, so RUNNNG_TACTIC is reset to 0 on every SETTINGS row.
        BD.QueryUpdate("Update SETTINGS set RUNNNG_TACTIC=0")
    End Sub

    Private Sub TS_btn_ClearRoutes_Click(sender As Object, e As EventArgs)
        If routesOverlay IsNot Nothing Then
            routesOverlay.Routes.Clear()
        End If
        DORVANEXMap.Refresh()
    End Sub

    Private Sub TS_ClearPOI_Click(sender As Object, e As EventArgs)

        objectsPoi.Markers.Clear()
    End Sub

    Private Sub TsbExport_Click(sender As Object, e As EventArgs)
        Try
            Dim path As String = My.Settings.SettingPermissFolder

            ' Export writes the dump into the settings folder; only on success is backup.sql
            ' uploaded over FTP.
            If BD.Export(path) = True Then
                ' NZ turns a NULL KML_PATH into an empty string, which then prefixes the remote
                ' file name.
                Dim KML_PATH As String = Class1.NZ(BD.QueryView("Select KML_PATH FROM SETTINGS").Rows(0)(0), "")
                Dim ftp As ZALLALIA.Utility.FTP.FTPclient = New Utility.FTP.FTPclient("ftp://files.example", "<FTP_USER>", "<FTP_PASSWORD>")
                ' The remote name is KML_PATH, market name, "_Backup_", the current time via
                ' AssembleDateTime, then ".sql".
                ftp.Upload(My.Settings.SettingPermissFolder & "backup.sql", KML_PATH & Market_Name & "_Backup_" & AssembleDateTime(Now()) & ".sql")
                MsgBox("Done")
            Else
                MsgBox("Error")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub TSBtn_SaveWinAS_Click(sender As Object, e As EventArgs)


        Try
            Using Dialog = New SaveFileDialog
                Dialog.Filter = "PNG (*.png)|*.png"
                Dialog.FileName = "DORVANEX Image"

                Dim bitmap As Image = DORVANEXMap.ToImage


                If bitmap IsNot Nothing Then
                    ' Disposes the map snapshot whether the user saves or cancels.
                    Using bitmap
                        If Dialog.ShowDialog = DialogResult.OK Then
                            bitmap.Save(Dialog.FileName)
                            MessageBox.Show("Image saved: " + Dialog.FileName, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Image failed to save: " + ex.Message, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub TSBtn_DrawStaticmap_Click(sender As Object, e As EventArgs)
        Dim StaticMapForm As New StaticImage
        StaticMapForm.INI(DORVANEXMap)
        StaticMapForm.Show()
    End Sub

    Private Sub TS_TRADEAREA_SETTINGS_Click(sender As Object, e As EventArgs)
        Dim tradeAreaSettings As New frmTradeAreaSettings
        tradeAreaSettings.Show()
    End Sub

    Private Sub LoadAreasToolStripButton63_Click(sender As Object, e As EventArgs)
        Dim FORMA As New FRM_AREAS_POLYGONS_NEW
        With FORMA
            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With

    End Sub

    Private Sub TSBtn_Traslations_Click(sender As Object, e As EventArgs)
        Try

            Dim Translation_form As New frmTranslation

            ' ShowDialog is modal, so both reloads below run only after the translation form
            ' closes.
            Translation_form.ShowDialog()
            ' First pass loads base text paired with the upper-cased entry for the current
            ' language and applies it to the controls.
            tbTranslation = BD.QueryView("Select TEXTO, upper(" & Language & ") as `TEXT` from TRANSLATIONS where " & Language & " is not null and " & Language & " not like '';")

            Translate_Form_Controls()


            ' Second pass swaps the columns, language text paired with upper-cased base text, and
            ' applies it again.
            tbTranslation = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & Language & " is not null and " & Language & " not like '';")
            Translate_Form_Controls()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub TSBtn_Market_Review_Click(sender As Object, e As EventArgs)
        Dim MARKET_REVIEW_FORM As New MARKET_REVIEW
        With MARKET_REVIEW_FORM
            ' The review form is opened with 0 as first argument, the map and the active tactic.
            .ini_(0, DORVANEXMap, Active_TACTIC_ID)
            .Show(Me)
        End With
    End Sub

    Private Sub CkbxOutl_labels_CheckedChanged(sender As Object, e As EventArgs)
        Dim i As Integer
        ' Switches every outlet marker between permanent labels and labels on mouse-over, then
        ' redraws.
        If Outlet_Overlay.Markers.Count > 0 Then
            If CkbxOutl_labels.Checked = True Then
                For i = 0 To Outlet_Overlay.Markers.Count - 1
                    Outlet_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.Always
                Next
            Else
                For i = 0 To Outlet_Overlay.Markers.Count - 1
                    Outlet_Overlay.Markers(i).ToolTipMode = MarkerTooltipMode.OnMouseOver
                Next
            End If
        End If
        DORVANEXMap.Refresh()
    End Sub

    Private Sub BigMapMakerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BigMapMakerToolStripMenuItem1.Click


        Dim map As New Program
        map.DORVANEX_BIGMap(DORVANEXMap)
    End Sub
    Private Sub CovexHullToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CovexHullToolStripMenuItem.Click
        ' Loads the outlets linked to area 113; the hull below is drawn the same way as in
        ' CreateSurveyAreaToolStripMenuItem_Click.
        Dim DTOL As DataTable = BD.QueryView("select OUTL.outl_id, laty_num ,lonx_num from OUTL where outl_id in (select outl_id from AREAS_OUTL where area_id=113)")

        'TURN DATATABLE INTO LIST

        Dim polygon As List(Of PointLatLng) = New List(Of PointLatLng)
        Dim area_hull As List(Of PointLatLng) = New List(Of PointLatLng)
        For i As Integer = 0 To DTOL.Rows.Count - 1
            Dim point As PointLatLng = New PointLatLng(DTOL.Rows(i)("laty_num"), DTOL.Rows(i)("lonx_num"))
            polygon.Add(point)
        Next

        Dim convex As ConvexHullDORVANEX = New ConvexHullDORVANEX()
        convex.chainHull_2D(polygon, polygon.Count, area_hull)

        Dim pgn As GMap.NET.WindowsForms.GMapPolygon = New GMapPolygon(area_hull, "polygon")
        pgn.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        pgn.Name = "My boundary"
        pgn.Stroke = New Pen(Color.Red, 1)
        pgn.Tag = "Tomás"
        polygons.Polygons.Add(pgn)
    End Sub
    Private Sub Ckbx_Out_Squares_click(sender As Object, e As EventArgs)
        Try


            If DORVANEXMap Is Nothing Then Return


            ' Square visibility follows the checkbox only at or above the configured label zoom;
            ' below it the click changes nothing, and any exception is ignored.
            If Class1.NZ(DORVANEXMap.Zoom, 0) >= My.Settings.Setting_Label_Zoom Then

                objectsSquare.IsVisibile = Ckbx_OUTL_SQUARES.Checked
                DORVANEXMap.Refresh()

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Btn_OUTLET_REVIEW_Click(sender As Object, e As EventArgs)
        Try

            ' With nothing selected the first outlet is taken, so the combo must hold at least one
            ' item.
            If cboOutlets.SelectedItem Is Nothing Then
                cboOutlets.SelectedIndex = 0
            End If
            ' The selected value is "id/..." and its first part is the outlet ID passed to the
            ' viewer.
            Dim array() As String = cboOutlets.ComboBox.SelectedValue.Split("/")
            ' The LAGAS and NAGAS models use OUTLET_REVIEW; every other model uses
            ' Outlet_ViewerCST.
            If Model = "LAGAS" Or Model = "NAGAS" Then
                Dim report As New OUTLET_REVIEW

                With report

                    .iniID(array(0), DORVANEXMap)
                    .Show()
                End With
            Else
                Dim outl As New Outlet_ViewerCST
                outl.setselectedEDS_ID(array(0))
                outl.iniID(array(0), DORVANEXMap)
                outl.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub Switch_MarketsTS_btn_Click(sender As Object, e As EventArgs)
        ' The flag is set, and the active tactic cleared, before any form closes, so both values
        ' already hold while the closes run.
        swtiching_markets = True
        Active_TACTIC_ID = 0

        Dim Qobject As Integer = My.Application.OpenForms.Count
        ' Walks OpenForms backwards because closing a form removes it from the collection, which
        ' would skip entries in a forward loop.
        For intc As Integer = Qobject - 1 To 0 Step -1

            ' Keeps this form, FrmStart and DORVANEXAboutBox open; every other form is closed.
            If Not My.Application.OpenForms(intc) Is Me And My.Application.OpenForms(intc).Name <> "FrmStart" And My.Application.OpenForms(intc).Name <> "DORVANEXAboutBox" Then
                My.Application.OpenForms(intc).Close()
            End If
        Next
        ' Closes this main form last, once the other forms are gone.
        Close()
    End Sub

End Class
