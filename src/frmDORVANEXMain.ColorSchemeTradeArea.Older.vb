Imports ZALLALIA.BCGDBDataSetTableAdapters
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.Projections
Imports GMap.NET.MapProviders
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports Syncfusion.XlsIO
Imports Syncfusion.Windows.Forms.Grid
Imports System.Text.RegularExpressions
Imports GoogleDirections.Entities
Imports GoogleDirections
Imports System.Math
Imports System.Xml
Imports System.IO
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms
Imports System.Linq
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Diagnostics
Imports System.Drawing.Drawing2D
Imports System.Globalization.CultureInfo

Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Runs only when the filter box holds text other than the placeholder "FILTER" in any letter
    ''' case, and that text becomes the whole WHERE clause. The left join to VVSR_TAC, limited to
    ''' tactic 0 and ref_prod 1, lets the filter name VVSR_TAC columns while still listing outlets
    ''' that have no match. Name is the bare ID when OUTL_NAME is null, otherwise "ID / name", so
    ''' outlet 15 named Central shows as "15 / Central". The menu handlers that split
    ''' cboOutlets.Text on "/" depend on this format.
    ''' </summary>
    Private Sub ToolStripButton37_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_Filter.Click
        Try
            If txt_Outl_Filter.Text <> "" And txt_Outl_Filter.Text.ToUpper <> "FILTER" Then
                Dim DT As DataTable = BD.QueryView("Select OUTL.OUTL_ID, cast( concat(OUTL.OUTL_ID,  if(OUTL.OUTL_NAME is null, '', concat(' / ' ,OUTL.OUTL_NAME))) as char) as Name from OUTL left JOIN VVSR_TAC on VVSR_TAC.tactic_id=0 and VVSR_TAC.outl_id=OUTL.outl_id and VVSR_TAC.ref_prod=1 Where " & txt_Outl_Filter.Text & " Order by OUTL.OUTL_ID")
                FillStripComboBox(cboOutlets, DT, False, "")
                ' The first outlet in the refreshed list is selected so the combo never keeps a
                ' selection from the previous list; any error here or in the query is shown by the
                ' Catch below.
                cboOutlets.SelectedIndex = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Archivo_Source is cleared before the tactic viewer opens, so the viewer does not start from
    ''' a previously chosen source. It opens without blocking, with the map and 0 for both numeric
    ''' arguments.
    ''' </summary>
    Private Sub ToolStripButton39_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton39.Click
        Archivo_Source = ""
        Dim frmViewTactic1 As New frmViewTactic
        frmViewTactic1._INI(DORVANEXMap, 0, 0)
        frmViewTactic1.Show()
    End Sub

    ''' <summary>
    ''' The dialog is modal, so the result is read only after it closes. Label markers are rebuilt
    ''' only when it returns Yes, but the map is refreshed either way.
    ''' </summary>
    Private Sub TSB_Choose_Label_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles TSB_Choose_Label.Click
        Dim frmSelectLabels1 As New frmSelectLabels
        frmSelectLabels1.INI(False, DORVANEXMap)
        frmSelectLabels1.ShowDialog()
        If frmSelectLabels1.DialogResult = Windows.Forms.DialogResult.Yes Then
            Create_Marker_Theme(_Label, ImageList1)
        End If
        Me.DORVANEXMap.Refresh()
    End Sub
    ''' <summary>
    ''' The quad form gets the active tactic only when its ID is positive, so 0 or a negative ID
    ''' leaves is_a_Tactic at whatever the form sets by default.
    ''' </summary>
    Private Sub btnQuadTM_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim frmNewForm As New frmQuad1
        With frmNewForm
            .INI(DORVANEXMap)
            If Active_TACTIC_ID > 0 Then .is_a_Tactic = Active_TACTIC_ID
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' One handler serves all three theme buttons, and sender tells which one was clicked. A branch
    ''' acts only when its button is now checked, so clicking a checked button to clear it changes
    ''' nothing. Each branch clears the other two buttons so one scheme stays selected. It then sets
    ''' the ribbon, the form and the status strip to the same scheme, and gives DORVANEX_APP_COLOR
    ''' and the status strip the same RGB value.
    ''' </summary>
    Private Sub ColorSchemeButton_Click(sender As Object, e As EventArgs) Handles TS_btn_Blue.Click, TS_btn_Black.Click, TS_btn_Silver.Click
        Dim button As ToolStripButton = TryCast(sender, ToolStripButton)
        If button Is TS_btn_Blue Then
            If button.Checked = True Then
                DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246)

                Me.RibbonControlAdv1.OfficeColorScheme = ToolStripEx.ColorScheme.Blue

                Me.ColorScheme = RibbonForm.ColorSchemeType.Blue

                TS_btn_Silver.Checked = False
                TS_btn_Black.Checked = False

                Me.STATUS_STRIP.OfficeColorScheme = Me.RibbonControlAdv1.OfficeColorScheme
                Me.STATUS_STRIP.VisualStyle = StatusStripExStyle.Office2010
                Me.STATUS_STRIP.BackColor = Color.FromArgb(187, 212, 246)
                Me.Refresh()
            End If
        End If
        If button Is TS_btn_Silver Then
            If button.Checked = True Then
                DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217)
                Me.RibbonControlAdv1.OfficeColorScheme = ToolStripEx.ColorScheme.Silver

                Me.ColorScheme = RibbonForm.ColorSchemeType.Silver

                TS_btn_Blue.Checked = False
                TS_btn_Black.Checked = False

                With Me.STATUS_STRIP
                    .OfficeColorScheme = ToolStripEx.ColorScheme.Silver
                    .VisualStyle = StatusStripExStyle.Office2010
                    .BackColor = Color.FromArgb(202, 207, 217)
                End With
                Me.Refresh()
            End If
        End If

        If button Is TS_btn_Black Then
            If button.Checked = True Then
                DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)

                Me.RibbonControlAdv1.OfficeColorScheme = ToolStripEx.ColorScheme.Black

                Me.ColorScheme = RibbonForm.ColorSchemeType.Black

                TS_btn_Silver.Checked = False
                TS_btn_Blue.Checked = False

                Me.STATUS_STRIP.OfficeColorScheme = Me.RibbonControlAdv1.OfficeColorScheme
                Me.STATUS_STRIP.VisualStyle = StatusStripExStyle.Office2010
                Me.STATUS_STRIP.BackColor = Color.FromArgb(113, 113, 113)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The ribbon's menu button visibility always follows the checkbox state.
    ''' </summary>
    Private Sub CKBX_MENU_BUTTON_VISIBLE_CheckStateChanged(sender As Object, e As EventArgs) Handles CKBX_MENU_BUTTON_VISIBLE.CheckStateChanged
        Me.RibbonControlAdv1.MenuButtonVisible = CKBX_MENU_BUTTON_VISIBLE.Checked
    End Sub

    ''' <summary>
    ''' Every outlet's stored coordinates are reverse-geocoded through the Google provider one at a
    ''' time. The title counts from 0, so the first of 120 outlets shows "0 of 120". Only the first
    ''' placemark with a non-empty address is written (J = 0), and later ones are only counted.
    ''' Quotes and backslashes are stripped because the address goes inside a quoted SQL literal.
    ''' Outlets with a failed lookup or no results keep their current address1.
    ''' </summary>
    Private Sub SearchAddressFromLatLonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchAddressFromLatLonToolStripMenuItem.Click
        Dim dt As DataTable = BD.QueryView("select outl_id, laty_num, lonx_num from OUTL   order by outl_id")
        Dim I As Integer
        For I = 0 To dt.Rows.Count - 1
            Me.Text = I & " of " & dt.Rows.Count

            Dim results As List(Of Placemark) = Nothing
            Dim statusCode As GeoCoderStatusCode = GMapProviders.GoogleMap.GetPlacemarks(New PointLatLng(dt.Rows(I).Item("laty_num"), dt.Rows(I).Item("lonx_num")), results)

            If statusCode = (GeoCoderStatusCode.OK) AndAlso (Not results Is Nothing) Then
                Dim J As Integer = 0
                For Each placemark As Placemark In results
                    If Not String.IsNullOrEmpty(placemark.Address) Then
                        If J = 0 Then
                            BD.QueryUpdate("update OUTL set address1='" & Convert.ToString(placemark.Address).Replace("'", "").Replace("\", "") & "' where outl_id=" & dt.Rows(I).Item("outl_id"))
                        End If
                        J = J + 1
                    End If
                Next
            End If
        Next
        MsgBox("finished")
    End Sub

    ''' <summary>
    ''' The wait cursor covers only the confirmation. The price zone form opens modeless, so the
    ''' cursor is reset as soon as the form is shown, not when the zones are finished.
    ''' </summary>
    Private Sub TSB_CREATE_PZS_Click(sender As Object, e As EventArgs) Handles TSB_CREATE_PZS.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Are you sure you want to create Price Zones? ", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim FRM_NEW As New FRM_RUN_PZ
            With FRM_NEW
                .Show(Me)
            End With
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The routing form receives both the map and this form, so it can work on the map and refer
    ''' back to the main window.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles TSBtn_Routing.Click
        Dim FRM_NEW As New frm_Routing
        With FRM_NEW
            .INI(DORVANEXMap, Me)
            .Show(Me)
        End With
    End Sub

    ''' <summary>
    ''' VB evaluates And before Or. The export therefore runs for the JPCST model with a TALDEFEN
    ''' user, or for a DORVANEX user with any model, and only when the permission folder check
    ''' passes. The folder setting is joined to the file name with no separator added, so it must
    ''' end in one. Market "North" gives "Data_North_" followed by today's date in yyyy-MM-dd form
    ''' and ".xls".
    ''' </summary>
    Private Sub ToolStripButton42_Click(sender As Object, e As EventArgs) Handles TS_btn_ToExcel.Click
        If Model = "JPCST" And ApplicationEmpresaUser.ToUpper = "TALDEFEN" Or ApplicationEmpresaUser.ToUpper = "DORVANEX" Then
            If Do_U_Have_permission(My.Settings.SettingPermissFolder) Then
                Dim datTables As DataSet = BD.QueryViewDataSet("Select * From OUTL")
                FastExportingMethod.ExportToExcel(datTables, My.Settings.SettingPermissFolder & "Data_" & Market_Name & "_" & Date.Now.ToString("yyyy-MM-dd") & ".xls")
                MsgBox("Finished - " & My.Settings.SettingPermissFolder & "Data_" & Market_Name & "_" & Date.Now.ToString("yyyy-MM-dd") & ".xls")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the help page through the shell's default handler. Any failure to start it is reduced
    ''' to one fixed message.
    ''' </summary>
    Private Sub HelpToolStripButton43_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton43.Click
        Try
            Process.Start("https://planner.example/Planner/HELP/")
        Catch ex As Exception
            MsgBox("Help could not be initialized.")
        End Try
    End Sub

    Private Sub AboutToolStripButton50_Click(sender As Object, e As EventArgs) Handles AboutToolStripButton50.Click
        Dim frm_new As New frmAbout
        frm_new.Show()
    End Sub

    ''' <summary>
    ''' The clipboard is cleared first, so a failed render does not leave the previous contents
    ''' there to be pasted as if they were the map.
    ''' </summary>
    Private Sub ToolStripButton51_Click(sender As Object, e As EventArgs) Handles ToolStripButton51.Click
        Try
            Clipboard.Clear()
            Clipboard.SetImage(Me.DORVANEXMap.ToImage())
        Catch ex As Exception
            MessageBox.Show("Image failed: " & ex.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub TSBtn_DrawStaticmap_Click(sender As Object, e As EventArgs) Handles TSBtn_DrawStaticmap.Click
        Dim FRM_NEW As New StaticImage
        With FRM_NEW
            .INI(Me.DORVANEXMap)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The map is rendered before the dialog opens. The inner Using disposes the image whether the
    ''' user saves or cancels, and a null render skips the dialog entirely.
    ''' </summary>
    Private Sub ToolStripButton33_Click(sender As Object, e As EventArgs) Handles TSBtn_SaveWinAS.Click
        Try
            Using dialog As New SaveFileDialog()
                dialog.Filter = "PNG (*.png)|*.png"
                dialog.FileName = "DORVANEX Image"
                Dim bmp As Image = DORVANEXMap.ToImage()
                If bmp IsNot Nothing Then
                    Using (bmp)
                        If dialog.ShowDialog() = DialogResult.OK Then
                            bmp.Save(dialog.FileName)
                            MessageBox.Show("Image saved: " & dialog.FileName, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Image failed to save: " & ex.Message, "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExitToolStripButton54_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' The reply is compared as a number, so "2" and "2.0" both select the OSM loader. 1 selects
    ''' the plain KML loader, 3 selects the LINQ loader, and any other value or non-numeric text
    ''' only shows a message. An empty reply, including Cancel, resets to the default but loads
    ''' nothing.
    ''' </summary>
    Private Sub ToolStripButton58_Click(sender As Object, e As EventArgs) Handles ToolStripButton58.Click
        Dim message As String = "Enter 1 for regular KML, or 2 for OSM KML's source or 3 to read with Linq"
        Dim title As String = "Open KML File"
        Dim defaultValue As String = "1"

        ' Display message, title, and default value.
        Dim MY_OPTION As Object = InputBox(message, title, defaultValue)

        If MY_OPTION Is "" Then
            MY_OPTION = defaultValue
        Else
            If Not IsNumeric(MY_OPTION) Then
                MsgBox("Value was neither 1 nor 2...")
            ElseIf MY_OPTION = 2 Then
                Load_KML_From_OSM(Me.DORVANEXMap)
            ElseIf MY_OPTION = 1 Then
                Load_KML(Me.DORVANEXMap, Nothing)
            ElseIf MY_OPTION = 3 Then
                Load_KML_LINQ(Me.DORVANEXMap, Nothing)
            Else
                MsgBox("Value was neither 1 nor 2...")
            End If
        End If
    End Sub

    Private Sub SettingsToolStripButton62_Click_1(sender As Object, e As EventArgs) Handles SettingsToolStripButton62.Click
        Dim FRM_NEW As New frmTradeAreaSettings
        With FRM_NEW
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' The area polygon form gets the map, this form and photoList, and opens owned by this window.
    ''' </summary>
    Private Sub LoadAreasToolStripButton63_Click(sender As Object, e As EventArgs) Handles LoadAreasToolStripButton63.Click
        Dim FRM_NEW As New FRM_AREAS_POLYGONS_NEW
        With FRM_NEW
            .INI(Me.DORVANEXMap, Me, photoList)
            .Show(Me)
        End With
    End Sub

    Private Sub LoadKMLToolStripButton64_Click(sender As Object, e As EventArgs) Handles LoadKMLToolStripButton64.Click
        Dim kmllayers As New frmKMLlayers1()
        kmllayers.INI(Me.DORVANEXMap)
        kmllayers.Show(Me)
    End Sub

    ''' <summary>
    ''' The travel-distance calculation is centred on the map's current position and uses the
    ''' TA_Distance setting as its distance.
    ''' </summary>
    Private Sub TravelToolStripButton65_Click(sender As Object, e As EventArgs) Handles TravelToolStripButton65.Click
        Dim IsoC As New IsoChrones()
        IsoC.Calc_ISO_DIST(Me.DORVANEXMap.Position.Lat, Me.DORVANEXMap.Position.Lng, My.Settings.TA_Distance)
    End Sub
    Private Sub OverlayToolStripButton66_Click(sender As Object, e As EventArgs)
        Dim FRM_NEW As New frmPICTURElayers
        With FRM_NEW
            .ini_(Me.DORVANEXMap)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Only the objects overlay is cleared. Other overlays keep their markers.
    ''' </summary>
    Private Sub MarketsToolStripButton67_Click(sender As Object, e As EventArgs) Handles MarketsToolStripButton67.Click
        objects.Markers.Clear()
    End Sub

    ''' <summary>
    ''' Clearing the polygons also removes their vertex markers and fully leaves drawing mode: the
    ''' flag is reset, the checkbox is cleared, and the save button is hidden so a cleared polygon
    ''' cannot be saved.
    ''' </summary>
    Private Sub PolygonsToolStripButton_Click(sender As Object, e As EventArgs) Handles ToolStripButton68.Click
        polygons.Polygons.Clear()
        polygons.Markers.Clear()
        Draw_Poly_Flag = False
        Me.ckbx_Draw_Polygon.Checked = False
        Me.But_Save_Poly.Visible = False
    End Sub

    ''' <summary>
    ''' The status label shows the circle result, so it is emptied and hidden with the circles.
    ''' </summary>
    Private Sub CirclesToolStripButton_Click(sender As Object, e As EventArgs) Handles CirclesToolStripButton.Click
        Circle_Overlay.Polygons.Clear()
        Me.TS_LBL_STATUS.Text = ""
        Me.TS_LBL_STATUS.Visible = False
    End Sub

    ''' <summary>
    ''' The distance tool toggle is unchecked as well, so the next map click does not start a new
    ''' measurement against the cleared overlay.
    ''' </summary>
    Private Sub DistanceToolStripButton_Click(sender As Object, e As EventArgs) Handles DistanceToolStripButton.Click
        Dist_Overlay.Clear()
        Me.TS_LBL_STATUS.Text = ""
        Me.TS_LBL_STATUS.Visible = False
        Me.TSB_DISTANCE.Checked = False
    End Sub

    ''' <summary>
    ''' Both the points and the shapes loaded from KML are removed, but the overlay itself stays on
    ''' the map for later loads.
    ''' </summary>
    Private Sub KMLToolStripButton_Click(sender As Object, e As EventArgs) Handles KMLToolStripButton.Click
        KML_Overlay.Markers.Clear()
        KML_Overlay.Polygons.Clear()
    End Sub
    Private Sub ObjectMarkToolStripButton_Click(sender As Object, e As EventArgs) Handles ObjectMarkToolStripButton.Click
        objectsMark.Markers.Clear()
    End Sub
    ''' <summary>
    ''' An existing find-address form is reused while it can take focus. When it cannot, a new one
    ''' is created and bound to the map. If the field is Nothing, reading CanFocus throws, and the
    ''' Catch builds the form instead.
    ''' </summary>
    Private Sub FindAddressToolStripButton14_Click(sender As Object, e As EventArgs) Handles TSBtn_FindAddress.Click
        Try
            If Not frmFindAddress1.CanFocus Then
                frmFindAddress1 = New frmFindAddress
                frmFindAddress1.ini_(Me.DORVANEXMap)
                frmFindAddress1.Show(Me)
            Else
                frmFindAddress1.Show(Me)
            End If
        Catch ex As Exception
            frmFindAddress1 = New frmFindAddress
            frmFindAddress1.ini_(Me.DORVANEXMap)
            frmFindAddress1.Show(Me)
        End Try
    End Sub

    ''' <summary>
    ''' Street view opens at NewCenter rather than at the map position, sized and placed to cover
    ''' this window exactly.
    ''' </summary>
    Private Sub GOOGLEToolStripButton47_Click(sender As Object, e As EventArgs) Handles GOOGLEToolStripButton47.Click
        Dim SV_FORM As New frmStreetViewGoogle()
        SV_FORM.ini_(NewCenter.Lat, NewCenter.Lng, 0)
        SV_FORM.Width = Me.Width
        SV_FORM.Height = Me.Height
        SV_FORM.Show()
        SV_FORM.Top = Me.Top
        SV_FORM.Left = Me.Left
    End Sub


    ''' <summary>
    ''' Builds an INSERT … SELECT that copies from the named table into OUTL and puts it on the
    ''' clipboard instead of running it. The name must be one word or schema.word made of letters,
    ''' digits, "_" or "$", so "SAPPORO_2017.OUTL" passes and "a b" does not.
    ''' </summary>
    Private Sub MigrarFromOUTLbkpToOUTlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MigrarFromOUTLbkpToOUTlToolStripMenuItem.Click
        Try
            Dim tablename As String = InputBox("from what table.  example: SAPPORO_2017.OUTL", "Table", "")
            If Not Regex.IsMatch(tablename, "^[A-Za-z0-9_$]+(\.[A-Za-z0-9_$]+)?$") Then
                MsgBox("Invalid table name.")
                Exit Sub
            End If

            Dim fields_missing As String = ""
            'CREATE target insert into query
            Dim dt As DataTable = BD.QueryView("select * from OUTL limit 0")
            Dim dti As DataTable = BD.QueryView("Select * from " & tablename & " limit 0")
            Dim sql_missing As String = ""
            Dim insert_part As String = "INSERT into OUTL ("
            Dim select_part As String = " select "

            For Each row As DataColumn In dt.Columns
                Dim found As Boolean = False
                For Each rowi As DataColumn In dti.Columns
                    If row.ColumnName.ToUpper = rowi.ColumnName.ToUpper Then
                        insert_part = insert_part & "`" & rowi.ColumnName & "`" & ","
                        select_part = select_part & "`" & row.ColumnName & "`" & ","
                        found = True
                        ' Column names are matched ignoring case. A matched source column is
                        ' removed so it cannot pair twice. Exit For follows at once because the
                        ' collection being enumerated has just changed.
                        dti.Columns.Remove(rowi.ColumnName)
                        Exit For
                    End If
                Next
                If found = False Then
                    ' Target columns with no source counterpart appear in neither list, so the
                    ' insert leaves them to their column defaults.
                    sql_missing = sql_missing & row.ColumnName & "     "
                End If
            Next

            ' Substring drops the trailing comma from each list, and a carriage return separates
            ' the two parts. Shared columns OUTL_ID and LATY_NUM give "INSERT into OUTL
            ' (`OUTL_ID`,`LATY_NUM`)", then " select `OUTL_ID`,`LATY_NUM` from SAPPORO_2017.OUTL".
            Dim cmds As String = insert_part.Substring(0, insert_part.Length - 1) & ")" & vbCr & select_part.Substring(0, select_part.Length - 1) & " from " & tablename
            Clipboard.Clear()
            Clipboard.SetText(cmds)
            MsgBox("done")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The settings dialog may change Language, so the old value is kept for comparison. After a
    ''' change, tbTranslation is loaded twice, each time pairing a first column with an upper-cased
    ''' TEXT column. The first load pairs TEXTO with the old language, the second pairs the new
    ''' language with TEXTO, and translation() runs after each load. The lookup table is then
    ''' reloaded, falling back to CODE_NAME where the new language's column is empty.
    ''' </summary>
    Private Sub Settings_Click(sender As Object, e As EventArgs) Handles Settings.Click
        Dim idioma_Old As String = Language
        Dim ADDRESS_NEW As New frmSettings
        ADDRESS_NEW.INI_(TS_LBL_LANGUAGE)
        ADDRESS_NEW.ShowDialog()
        If idioma_Old <> Language Then
            tbTranslation = BD.QueryView("Select TEXTO, upper(" & idioma_Old & ") as `TEXT` from TRANSLATIONS where " & idioma_Old & " is not null  and " & idioma_Old & " not like '';")
            translation()
            tbTranslation = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from TRANSLATIONS where " & Language & " is not null  and " & Language & " not like '';")
            translation()
            tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")
        End If
    End Sub

End Class
