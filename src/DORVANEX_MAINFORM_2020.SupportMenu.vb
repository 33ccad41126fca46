' Handlers for the main form's support menus and toolbar that run data-maintenance, export and
' survey-import jobs against the OUTL outlet table and its related tables, writing results to
' report and KML files in My.Settings.SettingPermissFolder, to the map, or back to the database.
' Outlet-specific items read the id from the text before the first "/" in cboOutlets, or use
' Outlet_Clicked, and open a detail form or place markers for it. Shared values such as Model
' (JPCST, LAGAS, NAGAS) choose the query and branch per market, and the quality-control modules
' hand their findings back through shared error counters and arrays that are read right after each
' check call. Some handlers depend on each other through tables: BOUNDARY is refilled by the
' boundary handler and read by the total-market view, and setareas, readXML, SqlNumber and
' GetNumberFromStringUsingSB serve the territory, survey-import and photo-rename handlers.
Imports System.IO
Imports System.Text
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.MapProviders
Imports Syncfusion.Runtime.Serialization
Imports ZALLALIA.MYBCG.NET

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Quality-control run over every outlet: each outlet passes a per-model filter, each kept
    ''' outlet goes through that model's LogicChecks routine, and every error the routine leaves in
    ''' the shared error list becomes one line of a CSV report.
    ''' </summary>
    Private Sub TS_BTNB_CheckMarketErrors_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs)


        Dim dtOutlets As New DataTable
        Dim dtGeneric As DataTable

        ' irow and i1 are declared outside Try so the Catch message can report how far the run
        ' got: the row index and, for JPCST, the last outlet id checked (i1 stays 0 under LAGAS).
        Dim irow, vi, i1 As Integer
        Dim vNatAcc As String
        Dim fStream As System.IO.FileStream = Nothing
        Dim fWrite As System.IO.StreamWriter = Nothing
        Try


            ' Only JPCST needs the store-type label, joined from LK where LK_GRP_NAME is
            ' TYPE_STORE; it is written into each Japan error line. The left join keeps outlets
            ' with no matching LK row, which then get a null label.
            If Model = "JPCST" Then
                dtOutlets = queryDataTable("Select OUTL.*, LK.Code_name as LK_TYPE_STORE From OUTL left join LK on(LK.BASE_CODE=Type_Business_LK and LK.LK_GRP_NAME = 'TYPE_STORE')")
            Else
                dtOutlets = queryDataTable("Select OUTL.* From OUTL")
            End If

            Dim drow As DataRow

            ' The file name joins the permission folder, market name and today's date by plain
            ' concatenation, so the setting must end in a path separator; FileMode.Create replaces
            ' a report made earlier on the same date.
            fStream = New System.IO.FileStream(My.Settings.SettingPermissFolder + "Quality_Control_Run " + Market_Name + " " + AssembleDate(Now) + " .CSV", IO.FileMode.Create, IO.FileAccess.Write)
            fWrite = New System.IO.StreamWriter(fStream, System.Text.Encoding.Unicode) 'create file

            ' A first line of sep=, tells spreadsheet programs to split columns on commas whatever
            ' the regional list separator is.
            fWrite.WriteLine("sep=,")
            ' Rule table for the checks: formula and focusField for each rule plus the message
            ' from the current Language column, falling back to ErrorMessage when that column is
            ' empty. Only rules with producto 0, or tied to a product whose PRODS row has
            ' Modeled=1, are loaded. Language is spliced in as a column name, so it must name a
            ' real column of the rule table.
            dtGeneric = queryDataTable("select formula,focusField,if(" + Language + " = '',ErrorMessage," + Language + ") as ErrorMessage from " &
                                       IIf(Model = "JPCST", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA") & " where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")

            Dim dtOutletsAll As DataTable

            ' Full outlet list in outl_id order, loaded once and passed to LogicChecks_Japan
            ' together with each outlet id.
            dtOutletsAll = queryDataTable("select * from OUTL  order by outl_id")

            For irow = 0 To dtOutlets.Rows.Count - 1
                drow = dtOutlets.Rows(irow)
                If Model = "LAGAS" Then
                    ' NZ turns a null Type_Of_Operation into 6, so outlets with no operation type
                    ' fail the below-5 test and are skipped.
                    If NZ(drow("Type_Of_Operation"), 6) < 5 Then
                        ' LogicChecks_Lat takes a table, so the outlet is copied into an empty
                        ' clone with the same columns. Select returns every row with this outl_id,
                        ' so a duplicated id imports all its copies into that one table.
                        Dim dttmp As DataTable = dtOutlets.Clone
                        Dim drow1() As DataRow = dtOutlets.Select("outl_id=" & dtOutlets.Rows(irow).Item("outl_id"))
                        For Each dtRows As DataRow In drow1
                            dttmp.ImportRow(dtRows)

                        Next


                        LogicChecks_Lat(dttmp)


                        ' Error_Index_Lat and Errorlist_Lat are filled by the call just above and
                        ' must be read before the next outlet is checked. Columns 1 and 2 are
                        ' joined with "| " into a single CSV field, so a line looks like 12, 340,
                        ' <col 1>| <col 2>.
                        For vi = 0 To (Error_Index_Lat - 1)
                            fWrite.WriteLine(CStr(irow) & ", " & drow("OUTL_ID") & ", " & Errorlist_Lat(vi, 1) & "| " & Errorlist_Lat(vi, 2))
                        Next
                    End If
                ElseIf Model = "JPCST" Then
                    i1 = CInt(drow.Item("outl_id"))
                    vNatAcc = (NZ(drow("Type_Business_LK"), 0) > 0)
                    ' The JPCST filter keeps outlets with positive P1_Vol, a Type_Of_Operation
                    ' other than 6 and a Type_Business_LK other than 2 or 3. A null operation type
                    ' counts as 6 and is skipped; a null business type counts as 0 and passes.
                    ' VB's And evaluates all four tests every time.
                    If NZ(drow.Item("P1_Vol"), 0) > 0 And NZ(drow.Item("Type_Of_Operation"), 6) <> 6 And NZ(drow.Item("Type_Business_LK"), 0) <> 2 And NZ(drow.Item("Type_Business_LK"), 0) <> 3 Then
                        LogicChecks_Japan(drow("outl_ID"), dtGeneric, dtOutletsAll)
                        For vi = 0 To (Error_Index_JP - 1)
                            ' Japan lines carry the row index, OUTL_ID, the store-type label,
                            ' OUTL_ID a second time and the two error-list columns as separate
                            ' comma fields.
                            fWrite.WriteLine(CStr(irow) & "," & drow("OUTL_ID") & "," & drow("LK_TYPE_STORE") & "," & drow("OUTL_ID") & "," & Errorlist_JP(vi, 1) & "," & Errorlist_JP(vi, 2))
                        Next
                    End If
                End If
            Next
            ' Closing the writer flushes it and closes the FileStream beneath it; the finished
            ' message appears only when every outlet was processed.
            fWrite.Close()
            MsgBox("Error cheched has finished.")
        Catch ex As Exception


            ' On failure the writer is closed if it exists, which also closes the stream; the
            ' stream is closed on its own only when the writer was never created. Lines written
            ' before the error stay in the file.
            If fWrite IsNot Nothing Then
                fWrite.Close()
            ElseIf fStream IsNot Nothing Then
                fStream.Close()
            End If
            MsgBox(ex.Message & vbCrLf & irow & " - " & i1)
        End Try


    End Sub

    ''' <summary>
    ''' Missing-photo report: one pipe-separated line per outlet with its key fields, followed by
    ''' marks for photos that could not be found, checked either by web request or on disk depending
    ''' on where Photos_Dir points.
    ''' </summary>
    Private Sub TS_BTN_CheckFotos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dt As New DataTable
        Dim drow As DataRow
        ' The stream is opened before Try, so a failure to create the file leaves the handler
        ' before the report starts; once the writer exists, the Finally below always closes it.
        Dim fStream = New System.IO.FileStream(My.Settings.SettingPermissFolder + "Missing Photos " + Market_Name + ".txt", IO.FileMode.Create, IO.FileAccess.Write)

        Dim l As New System.IO.StreamWriter(fStream, System.Text.Encoding.UTF8) 'create file
        Try
        ' Two left joins on LK add the Spanish labels for the zone chief (JEFE_ZONA group) and the
        ' operation type (TYPE_OF_OPERATION group); outlets without a match keep null labels.
        dt = queryDataTable("Select OUTL.*,LK1.Spanish as TipoOper, LK.Spanish as JefeZona from (OUTL left join LK on LK.BASE_CODE=OUTL.JEFE_ZONA_ID and LK.LK_GRP_NAME like 'JEFE_ZONA') " +
                         " left join LK as LK1 on LK1.BASE_CODE=OUTL.TYPE_OF_OPERATION and LK1.LK_GRP_NAME like 'TYPE_OF_OPERATION' " _
                         + " order by OUTL_ID")
        ' The header separates titles with spaces while data lines use |, so it is meant for
        ' reading by eye rather than for splitting into columns.
        l.WriteLine("ID Marca Nombre      Zona  Bombas Gas  Mangueras   p1_offr_ans Gas Vol   JefeZona    Address     Municipio   Tipo Operacion    Foto  Encuesta    FOTO X      Comentarios")

        If dt.Rows.Count > 0 Then
            For irow = 0 To dt.Rows.Count - 1
                drow = dt.Rows(irow)
                Dim sLine As String = ""
                sLine = drow.Item("OUTL_ID").ToString()
                sLine = sLine + "|" + drow("P1_BR_NAME").ToString
                sLine = sLine + "|" + drow("OUTL_NAME").ToString
                sLine = sLine + "|" + drow.Item("zona_ID").ToString
                sLine = sLine + "|" + NZ(drow.Item("GAS_ATTD_PUMPS"), 0).ToString
                sLine = sLine + "|" + NZ(drow.Item("GAS_ATTD_NOZZLES"), 0).ToString
                ' NZ prints nulls as 0 in these fields, so a missing zone chief or address shows
                ' as 0.
                sLine = sLine & "|" & NZ(drow("p1_offr_ans"), 0)
                sLine = sLine & "|" & NZ(drow.Item("P1_VOL"), 0)
                sLine = sLine & "|" & NZ(drow.Item("JefeZona"), 0)
                sLine = sLine & "|" & NZ(drow.Item("Address"), 0)
                ' Municipio is turned into text before NZ, and a null field's text is empty, so
                ' this column prints empty instead of 0.
                sLine = sLine & "|" & NZ(drow("Municipio").ToString(), 0)
                sLine = sLine & "|" & NZ(drow.Item("TipoOper"), 0)
                ' Web mode applies only when Photos_Dir starts with http in any letter case and no
                ' local photo folder is configured; it checks only the A and L pictures by URL.
                ' Every other case checks files on disk.
                If Photos_Dir.ToUpper.StartsWith("HTTP") And My.Settings.LOCAL_PHOTOS_DIR = "" Then
                    If Not ExistWebPic(Photos_Dir + drow.Item("OUTL_ID").ToString + "A.JPG") Then
                        sLine = sLine + "|sin A"
                    Else
                        sLine = sLine + "|"
                    End If

                    If Not ExistWebPic(Photos_Dir + drow.Item("OUTL_ID").ToString + "L.JPG") Then
                        sLine = sLine + "|sin L"
                    Else
                        sLine = sLine + "|"
                    End If
                    ' Carriage returns and line feeds are removed from COMMENTS so each outlet
                    ' stays on one line of the report.
                    sLine = sLine + "|" + drow.Item("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    l.WriteLine(sLine)
                Else
                    ' A configured local folder replaces Photos_Dir itself, which is not a local
                    ' variable, so later photo lookups in the session use the local folder as
                    ' well; like the other paths it must end in a separator.
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" Then Photos_Dir = My.Settings.LOCAL_PHOTOS_DIR
                    ' On disk the main photo counts as present when any of the A, B or C pictures
                    ' exists, so sin Foto is written only when all three are missing. For outlet
                    ' 57 with only 57C.JPG on disk the Foto column stays empty; the L picture is
                    ' checked separately below.
                    If Not System.IO.File.Exists(Photos_Dir + drow.Item("OUTL_ID").ToString + "A.JPG") Then
                        If Not System.IO.File.Exists(Photos_Dir + drow.Item("OUTL_ID").ToString + "B.JPG") Then
                            If Not System.IO.File.Exists(Photos_Dir + drow.Item("OUTL_ID").ToString + "C.JPG") Then
                                sLine = sLine + "|sin Foto"
                            Else
                                sLine = sLine + "|"
                            End If
                        Else
                            sLine = sLine + "|"
                        End If
                    Else
                        sLine = sLine + "|"
                    End If
                    If Not System.IO.File.Exists(Photos_Dir + drow.Item("OUTL_ID").ToString + "L.JPG") Then
                        sLine = sLine + "|sin L"
                    Else
                        sLine = sLine + "|"
                    End If
                    sLine = sLine + "|" + drow.Item("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    l.WriteLine(sLine)

                End If
            Next
        End If
        Finally
            l.Close()
        End Try

        ' Reached only when the report finished, because Try/Finally has no Catch and an exception
        ' leaves the handler after closing the file.
        MsgBox("END! please chek the file: C:\Missing Photos.txt")
    End Sub

    ''' <summary>
    ''' Ends the session. While markets are being switched it logs the exit and saves user
    ''' preferences without asking; otherwise it asks first and, on Yes, also stores the map view
    ''' and UI choices before closing the start form and this one.
    ''' </summary>
    Private Sub TS_BTN_ExitPGM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If swtiching_markets Then
            ' INI1 runs before the LOGGED update; a LoggedId of 0 or less means there is no login
            ' row, so no exit time is written.
            INI1()
            If LoggedId > 0 Then
                QueryUpdate("Update LOGGED set fechaSalida='" & AssembleDateTime(Now) & "' where id=" & LoggedId)
            End If
            Dim objuser = New ctlUsers
            objuser.savePreferencies(ApplicationUserID)
        Else

            Dim Result As Integer = MessageBox.Show("Are you sure you want to close " + Market_Name + " and exit the application?", "Exit", MessageBoxButtons.YesNo,
                         MessageBoxIcon.Question)
            If Result = DialogResult.Yes Then
                INI1()
                If LoggedId > 0 Then
                    QueryUpdate("update DORVANEX_USERS.LOGGED set fechaSalida='" & AssembleDateTime(Now) & "' where id=" & LoggedId)
                End If
                ' Map centre, zoom and map-type index are stored in user settings so the next
                ' session can reopen on the same view.
                My.Settings.Last_Lat = DORVANEXMap.Position.Lat
                My.Settings.Last_Lon = DORVANEXMap.Position.Lng
                My.Settings.Last_Session_Zoom = DORVANEXMap.Zoom
                My.Settings.Last_Session_Maptype = cboMapType.SelectedIndex
                ' The language label's text is mapped to the stored setting name; any label text
                ' not listed falls back to English.
                Select Case TS_LBL_LANGUAGE.Text
                    Case "English"
                        My.Settings.Setting_Language = "English"
                    Case "Español"
                        My.Settings.Setting_Language = "Spanish"
                    Case "日本"
                        My.Settings.Setting_Language = "Japanese"
                    Case Else
                        My.Settings.Setting_Language = "English"
                End Select
                ' Colour is stored as 1, 2 or 3 for the black, blue or silver button; if none is
                ' checked the previous setting is kept.
                If TS_btn_Black.Checked Then
                    My.Settings.DORVANEX_APP_COLOR = 1
                ElseIf TS_btn_Blue.Checked Then
                    My.Settings.DORVANEX_APP_COLOR = 2
                ElseIf TS_btn_Silver.Checked Then
                    My.Settings.DORVANEX_APP_COLOR = 3
                End If
                My.Settings.Save()

                Dim objuser = New ctlUsers
                objuser.savePreferencies(ApplicationUserID)
                FrmStart.Close()
                ' Mono ignores Close on FrmStart while this window's ShowDialog disables it: closing this window (with no second
                ' question) lets FrmStart's ShowDialog return, and FrmStart then closes and the program ends (FrmStart.vb:64).
                RemoveHandler FormClosing, AddressOf Frm_Main_FormClosing
                Close()
            Else
                Return
            End If
        End If

    End Sub

    Private Sub PgDiagramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgDiagramToolStripMenuItem.Click
        Dim frm As New frm_DiagramprintLATIN
        ' Show(Me) makes this form the owner, so the diagram window stays above the main form and
        ' closes with it.
        frm.Show(Me)
    End Sub

    Private Sub RO_Colombia_Click(sender As Object, e As EventArgs) Handles OnePagerColombiaToolStripMenuItem.Click
        ' The outlet id is the text before the first / in the combo. Val reads leading digits and
        ' stops at the first other character, so "123 / Station" gives 123, and an empty combo
        ' gives 0, which is passed on as it is.
        Dim IdOutlet() = cboOutlets.Text.Split("/")
        Dim ID As Integer = Val(IdOutlet(0))
        Dim Frm As New frmOnePAGERColombia
        Frm.iniID(ID)
        Frm.Show()
    End Sub

    Private Sub OnePagerPrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnePagerPrintToolStripMenuItem.Click
        ' The print one-pager opens only under the LAGAS model; under other models the item does
        ' nothing.
        If Model = "LAGAS" Then
            Dim IdOutlet() = cboOutlets.Text.Split("/")
            Dim ID As Integer = Val(IdOutlet(0))
            Dim Frm_1Pager_Print_ As New frmOnePAGERPrint1
            Frm_1Pager_Print_.IniID(ID)
            Frm_1Pager_Print_.Show()
        End If
    End Sub

    Private Sub RO_DORTAVEX_Click(sender As Object, e As EventArgs) Handles OnePagerToolStripMenuItem.Click
        Dim IdOutlet() = cboOutlets.Text.Split("/")
        Dim ID As Integer = Val(IdOutlet(0))
        Dim Frm As New frmOnePAGERprintDortavex
        Frm.iniID(ID)
        Frm.Show(Me)
    End Sub

    Private Sub RO_Peru_Click(sender As Object, e As EventArgs)
        Dim IdOutlet() = cboOutlets.Text.Split("/")
        Dim ID As Integer = Val(IdOutlet(0))
        Dim Frm As New frmOnePagePeru
        Frm.iniID(ID)
        Frm.Show()
    End Sub

    Private Sub RO_Nicaragua_Click(sender As Object, e As EventArgs)
        Dim IdOutlet() = cboOutlets.Text.Split("/")
        Dim ID As Integer = Val(IdOutlet(0))
        Dim Frm As New frmOnePageNicaragua20
        Frm.iniID(ID)
        Frm.Show()
    End Sub


    Private Sub RO_Paraguay_Click(sender As Object, e As EventArgs) Handles PgParaguayToolStripMenuItem.Click
        ' LAGAS and NAGAS can both open the Paraguay page; ParaguayToolStripMenuItem_Click opens
        ' the same form the same way.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim IdOutlet() = cboOutlets.Text.Split("/")
            Dim ID As Integer = Val(IdOutlet(0))

            Dim Frmparaguay As New frm1P_Paraguay
            Frmparaguay.iniID(ID)
            Frmparaguay.Show()

        End If
    End Sub


    Private Sub frm1P_PRReduced_Click(sender As Object, e As EventArgs)
        If Model = "LAGAS" Then
            Dim IdOutlet() = cboOutlets.Text.Split("/")
            Dim ID As Integer = Val(IdOutlet(0))
            Dim Frm1PPrReduced As New frm1P_PRReduced
            Frm1PPrReduced.iniID(ID)
            Frm1PPrReduced.Show()
        End If
    End Sub


    Private Sub RO_SINGNV_Click(sender As Object, e As EventArgs)


        If Model = "LAGAS" Then
            Dim IdOutlet() = cboOutlets.Text.Split("/")
            Dim ID As Integer = Val(IdOutlet(0))
            Dim frm1P_NV As New frm1P_SinGNV_PR
            frm1P_NV.iniID(ID)
            frm1P_NV.Show()
        End If

    End Sub

    ''' <summary>
    ''' Unlike the one-pager items this uses Outlet_Clicked, the outlet last picked on the map, and
    ''' hands the photo form the map control.
    ''' </summary>
    Private Sub PhotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhotoToolStripMenuItem.Click
        Dim frm As New MyPhotos1
        frm.iniID(Outlet_Clicked, DORVANEXMap)
        frm.Show(Me)
    End Sub

    Private Sub ImageOverlayStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim Frm As New frmPICTURElayers
        Frm.ini_(DORVANEXMap)
        Frm.Show()
    End Sub

    Private Sub TotalMarketToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TotalMarketToolStripMenuItem1.Click
        ' BOUNDARY holds the points of the single area copied in by
        ' CreateBoundaryFromAreaToolStripMenuItem_Click; this centres the map on them.
        CenterAreaInMap("Select * from BOUNDARY", DORVANEXMap)
    End Sub



    Private Sub SaveRibbonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveRibbonToolStripMenuItem.Click
        Dim appstate As AppStateSerializer
        ' The ribbon layout goes to Ribbon.xml in the process's current directory; SaveState
        ' gathers the state into the serializer and PersistNow writes it, so both calls are needed
        ' in this order.
        appstate = New AppStateSerializer(SerializeMode.XMLFile, Environment.CurrentDirectory & "\Ribbon.xml")
        DORVANEXRibbon.SaveState(appstate)
        appstate.PersistNow()
    End Sub

    Private Sub LeafletToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles LeafletToolStripMenuItem.Click
        Dim leafletWin = New frm_Leaflet()
        leafletWin.Show()
    End Sub

    Private Sub GenerateHeatmapPointsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerateHeatmapPointsToolStripMenuItem.Click
        Create_Heatmap("LOC_VOL")
    End Sub

    Private Sub OffLineMappingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OffLineMappingToolStripMenuItem.Click

        Dim FrmNewOutlet As New FrmOutletsControl_deprecated

        FrmNewOutlet.INI(DORVANEXMap)
        FrmNewOutlet.Show(Me)


    End Sub

    ''' <summary>
    ''' Copies client-named photos from the permission folder into its Work subfolder under outlet
    ''' ids: a file named by its CLNT_OUTL_ID becomes &lt;outl_id&gt;A.JPG, or &lt;outl_id&gt;B.JPG
    ''' when the A copy fails. The originals stay where they are.
    ''' </summary>
    Private Sub RenamePhotosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenamePhotosToolStripMenuItem.Click
        Dim tmpPath As String = My.Settings.SettingPermissFolder
        Dim info As New System.IO.DirectoryInfo(tmpPath)
        Dim fileInfo As System.IO.FileInfo() = info.GetFiles()
        Dim file As System.IO.FileInfo
        ' Client-to-outlet id map loaded once for all files.
        Dim tmpDt As DataTable = BD.QueryView("select outl_id, CLNT_OUTL_ID from OUTL Order by OUTL_ID")
        For Each file In fileInfo
            Dim tmpFileName As String = file.Name

            ' The extension is stripped only when it is exactly .JPG or .jpg (ordinal compare),
            ' then a (Copy) tag is removed, so "4512 (Copy).JPG" becomes 4512; a name ending in
            ' .Jpg keeps its extension and fails IsNumeric below.
            If tmpFileName.EndsWith(".JPG", StringComparison.Ordinal) Then tmpFileName = tmpFileName.Replace(".JPG", "").Trim _
        Else If tmpFileName.EndsWith(".jpg", StringComparison.Ordinal) Then tmpFileName = tmpFileName.Replace(".jpg", "").Trim
            tmpFileName = tmpFileName.Replace("(Copy)", "").Trim
            If IsNumeric(tmpFileName) Then
                ' The numeric name goes straight into a DataTable filter on CLNT_OUTL_ID; when
                ' several outlets share that client id the first row returned is used.
                Dim tmpArr As DataRow() = tmpDt.Select("CLNT_OUTL_ID = " & tmpFileName)
                If tmpArr.Count > 0 Then
                    Dim tmpID As Integer = tmpArr(0)("outl_id")
                    Try
                        ' File.Copy without overwrite throws when the target exists, so a second
                        ' photo for the same outlet goes to B. If B also exists, or the Work
                        ' folder is missing so both copies fail, the second exception leaves the
                        ' handler.
                        System.IO.File.Copy(file.FullName, Trim(tmpPath & "Work\" & tmpID.ToString & "A.JPG"))
                    Catch tmpEx As Exception
                        System.IO.File.Copy(file.FullName, Trim(tmpPath & "Work\" & tmpID.ToString & "B.JPG"))
                    End Try
                End If
            End If


        Next
        MsgBox("done")
    End Sub

    ''' <summary>
    ''' Deletes the points of one area that fall inside the rectangle currently selected on the map.
    ''' The area id comes from AREA_ID, or from a prompt when it is 0; the answer is kept in
    ''' AREA_ID, so later runs reuse it without asking.
    ''' </summary>
    Private Sub MatchIncomeBogotaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MatchIncomeBogotaToolStripMenuItem.Click


        If AREA_ID = 0 Then AREA_ID = InputBox("area id?")

        ' The ring walks the selection from its top-left corner down, right, up and back to the
        ' start, each point written latitude first; point(Lat, Lon) uses the same order so
        ' ST_CONTAINS compares like with like. For Lat 4.70, Lng -74.10, HeightLat 0.05 and
        ' WidthLng 0.04 the ring is 4.70 -74.10, 4.65 -74.10, 4.65 -74.06, 4.70 -74.06, 4.70
        ' -74.10.
        Dim deleteQuery = "delete from AREAS_COORDINATES  where  ST_CONTAINS((" _
                    & "  ST_PolygonFromText('POLYGON((" & Double.Parse(DORVANEXMap.SelectedArea.Lat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng) & "," _
                    & Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng) & "," _
                    & Double.Parse(DORVANEXMap.SelectedArea.Lat - DORVANEXMap.SelectedArea.HeightLat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng) & "," _
                    & Double.Parse(DORVANEXMap.SelectedArea.Lat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng + DORVANEXMap.SelectedArea.WidthLng) & "," _
                    & Double.Parse(DORVANEXMap.SelectedArea.Lat) & " " & Double.Parse(DORVANEXMap.SelectedArea.Lng) & "))')    " _
                    & "), point( Lat, Lon)) and Area_id=" & AREA_ID

        ' Only rows of the chosen Area_id inside the rectangle are deleted; points of other areas
        ' in the same rectangle remain.
        BD.ExecuteQuerytAlter(deleteQuery)

    End Sub

    Private Sub GPSDrivingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GPSDrivingToolStripMenuItem.Click

    End Sub

    Private Sub tsmcallMemoryTest_Click(sender As Object, e As EventArgs) Handles tsmcallMemoryTest.Click
        callMemoryTest()
    End Sub

    Private Sub PGLAToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PGLAToolStripMenuItem.Click


        Dim objform1 As New frm_1_PageSurv_PrintLat
        Dim A_Info() As String
        ' The id is taken from the combo text the same way as in the other one-pager handlers.
        A_Info = Me.cboOutlets.Text.Split("/")

        With objform1
            .iniID(Val(A_Info(0)))

            .Show(Me)
        End With
    End Sub

    Private Sub PSinGNVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PSinGNVToolStripMenuItem.Click
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim OUTLID() As String = cboOutlets.Text.Split("/")
            Dim frm As New frm1P_SinGNV_1
            frm.iniID(Val(OUTLID(0)))
            frm.Show()
        End If

    End Sub

    Private Sub PgPeruToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgPeruToolStripMenuItem.Click
        If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
            Dim item() As String = cboOutlets.Text.Split("/")
            With New frmOnePagePeru
                .iniID(Val(item(0)))
                .Show()
            End With
        End If
    End Sub

    Private Sub PgSinGNVPRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgSinGNVPRToolStripMenuItem.Click
        If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
            Dim item() As String = cboOutlets.Text.Split("/")
            With New frm1P_SinGNV_PR
                .iniID(Val(item(0)))
                .Show()
            End With
        End If
    End Sub

    Private Sub TooltipTestToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TooltipTestToolStripMenuItem1.Click

        Dim tool As Volume_Chart

        ' One chart marker per outlet in dt_OUTL: a hidden Volume_Chart is shown for the outlet,
        ' and whatever bitmap is on the clipboard right after Show becomes the marker image;
        ' TryCast yields Nothing when the clipboard holds no bitmap.
        For Each rowOUTL As DataRow In dt_OUTL.Rows
            tool = New Volume_Chart
            With tool
                .Visible = False
                .iniID(rowOUTL.Item("OUTL_ID"), DORVANEXMap)
                .Show()
                Dim Img_Chart As Bitmap = TryCast(Clipboard.GetImage(), Bitmap)


                Dim ChartMarker As GMapMarkerImage
                ' Every marker is placed at the map's current centre rather than at the outlet,
                ' and all of them get the same tooltip text from the combo's selected item.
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
                ' The chart form is closed once its image has been taken, so only the marker keeps
                ' the picture.
                tool.Close()
            End With
        Next

        ' A single refresh after the loop redraws the map with all the new markers.
        DORVANEXMap.Refresh()


    End Sub

    Private Sub ImageControlToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageControlToolStripMenuItem1.Click
        Dim FrmImgControl As New frmImageControl
        FrmImgControl.Show(Me)
    End Sub

    Private Sub ShapeFilesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShapeFilesToolStripMenuItem1.Click
        LoadShapfile("Census")
    End Sub

    Private Sub VolGraphToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VolGraphToolStripMenuItem.Click
        Dim new_volgraph As New Volume_Chart
        new_volgraph.Show(Me)
    End Sub

    Private Sub CheckMissingItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        CheckMissingItemsToolStripMenuItem.Click
        Check_Web_Items(TS_ProgressBar1)
    End Sub

    ''' <summary>
    ''' Same quality-control run as TS_BTNB_CheckMarketErrors_Click, written against BD and the
    ''' QCONTROL_LA and QCONTROL_JP modules; it writes the same file name, applies the same filters
    ''' and produces the same line formats.
    ''' </summary>
    Private Sub CheckMarketErrorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckMarketErrorsToolStripMenuItem.Click

        Dim dtOutlets As New DataTable
        ' RowCount and OUTL_ID live outside Try so the error message can show the row index and
        ' the last JPCST outlet id reached.
        Dim RowCount As Integer
        Dim OUTL_ID As Integer
        Dim fs As IO.FileStream = Nothing
        Dim ST As StreamWriter = Nothing
        Try


            If Model = "JPCST" Then
                dtOutlets = BD.queryDataTable("Select OUTL.*, LK.Code_name as LK_TYPE_STORE From OUTL left join LK on(LK.BASE_CODE=Type_Business_LK and LK.LK_GRP_NAME = 'TYPE_STORE')")
            Else
                dtOutlets = BD.queryDataTable("Select OUTL.* From OUTL")
            End If

            fs = New IO.FileStream(My.Settings.SettingPermissFolder & "Quality_Control_Run " & Market_Name & " " & AssembleDate(Now) & " .CSV", IO.FileMode.Create, IO.FileAccess.Write)
            ST = New StreamWriter(fs, Encoding.Unicode)
            ST.WriteLine("sep=,")

            Dim dt_logic_qc As DataTable = BD.queryDataTable("select formula,focusField,if(" & Language & " = '',ErrorMessage," & Language & ") as ErrorMessage from " & IIf(Model = "JPCST", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA") & " where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
            Dim dt_OUTL_QC As DataTable = BD.queryDataTable("select * from OUTL  order by outl_id")
            Dim dr As DataRow
            For RowCount = 0 To dtOutlets.Rows.Count - 1
                dr = dtOutlets.Rows(RowCount)
                If Model = "LAGAS" Then
                    ' A null operation type counts as 6 and is skipped, as in the other run.
                    If NZ(dr("Type_Of_Operation"), 6) < 5 Then
                        Dim dtTemp As DataTable = dtOutlets.Clone
                        Dim drs As DataRow() = dtOutlets.Select("outl_id=" & dtOutlets.Rows(RowCount).Item("outl_id"))
                        Dim dr2 As DataRow
                        For Each dr2 In drs
                            dtTemp.ImportRow(dr2)
                        Next
                        ' QCONTROL_LA keeps its findings in Error_Index_Lat and Errorlist_Lat,
                        ' which are read straight after this call, before the next outlet
                        ' overwrites them.
                        QCONTROL_LA.LogicChecks_Lat(dtTemp)
                        For ind As Integer = 0 To QCONTROL_LA.Error_Index_Lat - 1
                            ST.WriteLine(RowCount & ", " & dr("OUTL_ID") & ", " & QCONTROL_LA.Errorlist_Lat(ind, 1) & "| " & QCONTROL_LA.Errorlist_Lat(ind, 2))
                        Next
                    End If
                ElseIf Model = "JPCST" Then
                    OUTL_ID = dr.Item("outl_id")

                    Dim Store_TypeLK As String = NZ(dr.Item("Type_Business_LK"), 0) > 0

                    ' Same JPCST filter as the other run: positive P1_Vol, operation type not 6
                    ' (null counts as 6), business type not 2 or 3 (null counts as 0).
                    If NZ(dr.Item("P1_Vol"), 0) > 0 And NZ(dr.Item("Type_Of_Operation"), 6) <> 6 And NZ(dr.Item("Type_Business_LK"), 0) <> 2 And NZ(dr.Item("Type_Business_LK"), 0) <> 3 Then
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
            ' As before, closing the writer closes the stream too, and lines written before the
            ' failure remain in the file.
            If ST IsNot Nothing Then
                ST.Close()
            ElseIf fs IsNot Nothing Then
                fs.Close()
            End If
            MsgBox(ex.Message & vbCrLf & RowCount & " - " & OUTL_ID)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces BOUNDARY with the points of one area from AREAS_COORDINATES in SeqNum order, which
    ''' the total-market item then centres the map on.
    ''' </summary>
    Private Sub CreateBoundaryFromAreaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBoundaryFromAreaToolStripMenuItem.Click
        Dim sql As String, areaid As String
        Dim areaNumber As Long
        areaid = InputBox("Enter area ID", "Area ID")
        ' InputBox returns an empty string both for Cancel and for an empty entry, so both end
        ' here without touching BOUNDARY.
        If areaid = String.Empty Then
            MessageBox.Show("Either you did not type an ID or you clicked on 'CANCEL'.")
            Exit Sub
        End If
        ' Parsing to Long first means only a whole number, rewritten by ToString, reaches the
        ' insert statement.
        If Not Long.TryParse(areaid, areaNumber) Then
            MessageBox.Show("The area ID must be a number.")
            Exit Sub
        End If
        ' The delete and insert are separate calls, so if the insert fails BOUNDARY is left empty;
        ' an id with no coordinates also leaves it empty.
        sql = "delete from BOUNDARY"
        Call QueryDelete(sql)
        sql = "insert into BOUNDARY(seqNum,Lat,Lon) " &
                   "(select seqNum,Lat,Lon from AREAS_COORDINATES where Area_ID = " & areaNumber.ToString() & " order by SeqNum)"
        Call QueryInsert(sql)
    End Sub

    Private Sub ParaguayToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParaguayToolStripMenuItem.Click
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim OUTLID() As String = cboOutlets.Text.Split("/")
            Dim frm As New frm1P_Paraguay
            frm.iniID(Val(OUTLID(0)))
            frm.Show()
        End If
    End Sub

    Private Sub TemplatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemplatesToolStripMenuItem.Click
        With New FrmTemplates
            .ShowDialog()
        End With
    End Sub

    Private Sub SearchLatLatFromAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles _
    SearchLatLatFromAddressToolStripMenuItem.Click
        ' Geocodes OUTL_NEW rows whose laty_num is still 0, using ADDRESS_1 and ADDRESS_2 joined
        ' by a space; that joined address is column 1 of the result.
        Dim dt As DataTable = BD.QueryView("select outl_id, concat( ADDRESS_1 , ' ', ADDRESS_2) from OUTL_NEW where laty_num =0   order by outl_id")
        For row As Integer = 0 To dt.Rows.Count - 1
            ' The title shows progress as row of total starting at 0, and Refresh repaints it
            ' because each geocoding call blocks the UI thread.
            Me.Text = CStr(row) & " of " & CStr(dt.Rows.Count)
            Me.Refresh()
            Dim statusCode As GMap.NET.GeoCoderStatusCode = Nothing
            ' GMap.NET's Google provider returns a nullable point and reports the outcome through
            ' statusCode.
            Dim myresultPoint As Nullable(Of GMap.NET.PointLatLng) = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(dt.Rows(row)(1), statusCode)

            If myresultPoint IsNot Nothing AndAlso statusCode = GMap.NET.GeoCoderStatusCode.OK Then
                ' Only a point found with status OK is stored, written with the invariant culture
                ' so the decimal separator is a dot, and rows it fills get SIN_LAT=2. Rows that
                ' fail keep laty_num 0 and are picked up again on the next run.
                BD.QueryUpdate("update OUTL_NEW set SIN_LAT=2, laty_num =" & myresultPoint.Value.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", lonx_num=" & myresultPoint.Value.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " where outl_id=" & dt.Rows(row).Item(0))
            End If
        Next
        MsgBox("finished")
    End Sub

    Private Sub NewComboboxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewComboboxToolStripMenuItem.Click
        Dim frm As New frmNewCombobox
        frm.Show(Me)
    End Sub

    Private Sub GeoCodingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GeoCodingToolStripMenuItem.Click

        Geocode.Geo_It_Honduras(TS_ProgressBar1)

    End Sub

    Private Sub LoadPOIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadPOIToolStripMenuItem.Click

        Dim dt As DataTable
        dt = BD.queryDataTable("Select * FROM OUTL_POI;")
        ' Each POI is drawn as a green square labelled name/address; a null coordinate makes CDbl
        ' throw and stops the loop.
        For i = 0 To dt.Rows.Count - 1
            Dim label As String = CStr(dt.Rows(i)("OUTL_NAME") & "/" & dt.Rows(i)("Address"))
            Utilities.Show_square_in_map(New PointLatLng(CDbl(dt.Rows(i)("LATY_NUM")), CDbl(dt.Rows(i)("LONX_NUM"))), label, Color.Green)
        Next
    End Sub

    Private Sub CompararHistoricosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CompararHistoricosToolStripMenuItem.Click
        Dim comphistoricos As New frmCompararHistoricos
        comphistoricos.Show(Me)

    End Sub

    Private Sub LoadToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LoadToolStripMenuItem.Click
        Dim objForm As FRM_AREAS_POLYGONS_NEW

        objForm = New FRM_AREAS_POLYGONS_NEW()
        objForm.Show(Me)
    End Sub

    ''' <summary>
    ''' Writes Traffic.kml with one placemark per FLUJOS row, all using the traffic style. JPCST
    ''' labels show only gasoline traffic; other models show the year and the gasoline, diesel and
    ''' GNV traffic.
    ''' </summary>
    Private Sub JapanTraficoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JapanTraficoToolStripMenuItem.Click
        Dim fs As New FileStream(My.Settings.SettingPermissFolder + "Traffic.kml", FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim line As String

        ' The header declares the styles and opens Document and the Folder all placemarks go into;
        ' the closing block after the loop must match it.
        line = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" & _
        "      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCr & _
        "  <Document>  " & vbCr & "" & _
        "  <name>Mapinfo Import</name>   " & vbCr & _
        "  <Style id=""My_Style""> " & vbCr & _
        "  <IconStyle>" & " <Icon>" & " <href>https://markers.example/LogoMarkers/ball.png</href>" & " </Icon>" & "</IconStyle>" & _
        "      " & vbCr & "  </Style>    " & vbCr & "" & _
        "  <Style id=""QUADATOR""> <color>ff00aa55</color>   <scale>1.1</scale>      " & vbCr & "" & _
        "  <IconStyle>" & " <Icon>" & " <href>https://markers.example/LogoMarkers/Quadator.png</href>" & " </Icon>" & "</IconStyle>" & _
        "      " & vbCr & "  </Style>    " & vbCr & "" & _
        "  <Style id=""traffic""> <color>ff00aa55</color> <scale>1</scale>  " & vbCr & "" & _
        "  <IconStyle>" & " <Icon>" & " <href>https://markers.example/LogoMarkers/carKml.png</href>" & " </Icon>" & "</IconStyle>" & _
        "      " & vbCr & "  </Style>    " & vbCr & "" & _
        "     <Style id=""polystyle"">    " & vbCr & "" & _
        "      <LineStyle>   " & vbCr & "" & _
        "       <color>ff7faaff</color> " & vbCr & "" & _
        "      </LineStyle>  " & vbCr & "" & _
        "      <PolyStyle>   " & vbCr & "" & _
        "        <fill>0</fill>    " & vbCr & "" & _
        "      </PolyStyle>  " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "    <Style id=""textstyle"">    " & vbCr & "" & _
        "        <IconStyle> " & vbCr & "" & _
        "          <Icon></Icon>   " & vbCr & "" & _
        "        </IconStyle>      " & vbCr & "" & _
        "        <LabelStyle>      " & vbCr & "" & _
        "          <color>ff0000ff</color>     " & vbCr & "" & _
        "        </LabelStyle>     " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "    <Style id=""pointstyle"">   " & vbCr & "" & _
        "        <LabelStyle>      " & vbCr & "" & _
        "          <color>ff00ff00</color>     " & vbCr & "" & _
        "        </LabelStyle>     " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "  <Folder>    " & vbCr & "" & _
        "  <name>Layer STORES</name>     "
        sw.WriteLine(line)

        Dim dts As DataTable

        ' LatiY and LongX are aliased to LATY_NUM and LONX_NUM, and DataRow lookups by name ignore
        ' case, so rowx("lonx_num") below finds them.
        dts = BD.QueryView("SELECT Current_YEAR, '' as p1_br_name, SiteID_1,GASOLINE_TRAFFIC,DIESEL_TRAFFIC,GNV_TRAFFIC,StreetName , Nombre_OUTL, LatiY AS LATY_NUM, LongX AS LONX_NUM , 0 as necesitaFoto  FROM FLUJOS ")
        Dim rowx As Object
        ' rowx is typed Object, so each rowx("...") is a late-bound call on a DataRow.
        For Each rowx In dts.Rows
            If Utilities.Model = "JPCST" Then
                line = " <Placemark> " & vbCr & "" & _
        "     <name>    " & vbCr & "" & _
        "       <![CDATA[ " & rowx("GASOLINE_TRAFFIC") & "   ]]>   " & vbCr & "" & _
        "     </name>   " & vbCr & "" & _
        "     <LookAt>  " & vbCr & "" & _
        "       <longitude>" & vbCr & "" & rowx("lonx_num") & vbCr & "</longitude>  " & vbCr & "" & _
        "       <latitude>" & vbCr & "" & rowx("laty_num") & vbCr & "</latitude>    " & vbCr & "" & _
        "       <range>1000</range> " & vbCr & "" & _
        "       <tilt>0</tilt>      " & vbCr & "" & _
        "       <heading>0</heading>      " & vbCr & "" & _
        "     </LookAt> " & vbCr
            Else
                line = " <Placemark> " & vbCr & "" & _
        "     <name>    " & vbCr & "" & _
        "       <![CDATA[ " & rowx("Current_YEAR") & " G->" & rowx("GASOLINE_TRAFFIC") & " D->" & rowx("DIESEL_TRAFFIC") & "  GNV->" & rowx("GNV_TRAFFIC") & "   ]]>    " & vbCr & "" & _
        "     </name>   " & vbCr & "" & _
        "     <LookAt>  " & vbCr & "" & _
        "       <longitude>" & vbCr & "" & rowx("lonx_num") & vbCr & "</longitude>  " & vbCr & "" & _
        "       <latitude>" & vbCr & "" & rowx("laty_num") & vbCr & "</latitude>    " & vbCr & "" & _
        "       <range>1000</range> " & vbCr & "" & _
        "       <tilt>0</tilt>      " & vbCr & "" & _
        "       <heading>0</heading>      " & vbCr & "" & _
        "     </LookAt> " & vbCr
            End If
            sw.WriteLine(line)
            ' Each placemark is written in three parts: name and LookAt, then the style reference,
            ' then the point and the closing Placemark tag; all three must be written to keep the
            ' XML balanced.
            line = "     <styleUrl> #traffic</styleUrl>      " & vbCr
            sw.WriteLine(line)
            ' KML coordinates go longitude, latitude, then altitude 0.
            line = "       <Point>   " & vbCr & "" & _
        "       <coordinates>" & rowx("lonx_num") & "," & rowx("laty_num") & ",0</coordinates> " & vbCr & "" & _
    "     </Point>  " & vbCr & "" & _
    "   </Placemark>      "
            sw.WriteLine(line)
        Next
        line = "   </Folder>   " & vbCr & "" & _
        "  </Document> " & vbCr & "" & _
        "  </kml>      "
        sw.WriteLine(line)
        ' Closing the writer also closes the file stream.
        sw.Close()
        MsgBox("finished")
    End Sub

    ''' <summary>
    ''' Writes Demographic.kml with one My_Style placemark per row of table D, labelled with DMD_ID
    ''' and its population, household, car and income figures.
    ''' </summary>
    Private Sub FromDToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FromDToolStripMenuItem.Click
        Dim fs As New FileStream(My.Settings.SettingPermissFolder + "Demographic.kml", FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim line As String

        line = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>" & _
        "      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCr & _
        "  <Document>  " & vbCr & "" & _
        "  <name>Mapinfo Import</name>   " & vbCr & _
        "  <Style id=""My_Style""> " & vbCr & _
         "  <IconStyle>" & " <Icon>" & " <href>https://markers.example/LogoMarkers/pop.png</href>" & " </Icon>" & "</IconStyle>" & _
                    "      " & vbCr & "  </Style>    " & vbCr & "" & _
        "    <Style id=""polystyle"">    " & vbCr & "" & _
        "      <LineStyle>   " & vbCr & "" & _
        "        <color>ff7faaff</color> " & vbCr & "" & _
        "      </LineStyle>  " & vbCr & "" & _
        "      <PolyStyle>   " & vbCr & "" & _
        "        <fill>0</fill>    " & vbCr & "" & _
        "      </PolyStyle>  " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "    <Style id=""textstyle"">    " & vbCr & "" & _
        "        <IconStyle> " & vbCr & "" & _
        "          <Icon></Icon>   " & vbCr & "" & _
        "        </IconStyle>      " & vbCr & "" & _
        "        <LabelStyle>      " & vbCr & "" & _
        "          <color>ff0000ff</color>     " & vbCr & "" & _
        "        </LabelStyle>     " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "    <Style id=""pointstyle"">   " & vbCr & "" & _
        "        <LabelStyle>      " & vbCr & "" & _
        "          <color>ff00ff00</color>     " & vbCr & "" & _
        "        </LabelStyle>     " & vbCr & "" & _
        "    </Style>  " & vbCr & "" & _
        "  <Folder>    " & vbCr & "" & _
        "  <name>Layer STORES</name>     "
        sw.WriteLine(line)

        Dim dts As DataTable
        dts = BD.QueryView("select DMD_ID,DMD_TXT,lonx_num,laty_num,POPULATION_CNT,HSEHLD_CNT,AUTO_CNT,MED_HH_INC_AMT  from D;")
        Dim rowx As Object
        For Each rowx In dts.Rows
            line = "     <Placemark> " & vbCr & "" & _
        "     <name>    " & vbCr & "" & _
        "       <![CDATA[" & rowx("DMD_ID") & " - Pop " & rowx("POPULATION_CNT") & " - Hou " & rowx("HSEHLD_CNT") & " - Car " & rowx("AUTO_CNT") & " - Inc " & rowx("MED_HH_INC_AMT") & "]]>  " & vbCr & "" & _
        "     </name>   " & vbCr & "" & _
        "     <LookAt>  " & vbCr & "" & _
        "       <longitude>" & vbCr & "" & rowx("lonx_num") & vbCr & "</longitude>  " & vbCr & "" & _
        "       <latitude>" & vbCr & "" & rowx("laty_num") & vbCr & "</latitude>    " & vbCr & "" & _
        "       <range>1000</range> " & vbCr & "" & _
        "       <tilt>0</tilt>      " & vbCr & "" & _
        "       <heading>0</heading>      " & vbCr & "" & _
        "     </LookAt> " & vbCr & "" & _
                "   <styleUrl> #My_Style</styleUrl>     " & vbCr & "" & _
        "     <Point>   " & vbCr & "" & _
        "       <coordinates>" & rowx("lonx_num") & "," & rowx("laty_num") & ",0</coordinates> " & vbCr & "" & _
        "     </Point>  " & vbCr & "" & _
        "   </Placemark>      "
            sw.WriteLine(line)
        Next
        line = "   </Folder>   " & vbCr & "" & _
        "  </Document> " & vbCr & "" & _
        "  </kml>      "
        sw.WriteLine(line)
        sw.Close()
        MsgBox("finished")
    End Sub

    ''' <summary>
    ''' Writes Price.kml: outlets with at least one positive price for products 1, 2 or 3 on a fixed
    ''' date get the My_Style icon and a REG/PREM/DSL label, all others get My_Style2 and only their
    ''' id.
    ''' </summary>
    Private Sub FromPRICEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromPRICEToolStripMenuItem.Click
        Dim fs As FileStream = New FileStream(My.Settings.SettingPermissFolder + "Price.kml", FileMode.Create, FileAccess.Write)
        Dim sw As StreamWriter = New StreamWriter(fs, System.Text.Encoding.UTF8)
        Try
        Dim texto As String
        Dim sql As String
        Dim dtb As DataTable
        Dim r As Object
        texto = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>      <kml xmlns=""http://earth.google.com/kml/2.0""> " & vbCr &
           "  <Document>  " & vbCr &
            "  <name>Mapinfo Import</name>   " & vbCr &
        "  <Style id=""My_Style""> " & vbCr &
        "  <IconStyle> <Icon> <href>https://server17.example/LogoMarkers/symbol_dollar.png</href> </Icon></IconStyle>     " & vbCr &
       "  </Style>    " & vbCr &
        "      <Style id=""My_Style2"">      " & vbCr &
        "  <IconStyle> <Icon> <href>https://server17.example/LogoMarkers/symbol_dollar1.png</href> </Icon></IconStyle>     " & vbCr &
       "  </Style>    " & vbCr &
        "    <Style id=""polystyle"">    " & vbCr &
        "      <LineStyle>   " & vbCr &
        "        <color>ff7faaff</color> " & vbCr &
        "      </LineStyle>  " & vbCr &
        "      <PolyStyle>   " & vbCr &
        "        <fill>0</fill>    " & vbCr &
        "      </PolyStyle>  " & vbCr &
        "    </Style>  " & vbCr &
        "    <Style id=""textstyle"">    " & vbCr &
        "        <IconStyle> " & vbCr &
        "          <Icon></Icon>   " & vbCr &
        "        </IconStyle>      " & vbCr &
        "        <LabelStyle>      " & vbCr &
        "          <color>ff0000ff</color>     " & vbCr &
        "        </LabelStyle>     " & vbCr &
        "    </Style>  " & vbCr &
        "    <Style id=""pointstyle"">   " & vbCr &
        "        <LabelStyle>      " & vbCr &
        "          <color>ff00ff00</color>     " & vbCr &
        "        </LabelStyle>     " & vbCr &
        "    </Style>  " & vbCr &
        "  <Folder>    " & vbCr &
      "  <name>Layer STORES</name>     "
        sw.WriteLine(texto)

        ' Each correlated subquery takes one PRICE row for the outlet, product and date; as DATE1
        ' is fixed, ORDER BY date1 desc LIMIT 1 only picks one row when several match. Products 1,
        ' 2 and 3 come back as P1, P2 and P3, null when no row matches.
        sql = "Select (select PRICE.price from  PRICE " &
        " where PRICE.outl_id= OUTL.OUTL_ID " &
        " and PRICE.PRODUCT_ID=1 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P1,(select PRICE.price from  PRICE " &
        " where PRICE.outl_id= OUTL.OUTL_ID " &
        " and PRICE.PRODUCT_ID=2 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P2,(select PRICE.price from  PRICE " &
        " where PRICE.outl_id= OUTL.OUTL_ID " &
        " and PRICE.PRODUCT_ID=3 and PRICE.DATE1='2015-06-28' order by PRICE.date1 desc limit 1) as P3, OUTL_ID,LATY_NUM,LONX_NUM,OUTL_NAME,TYPE_OF_OPERATION, DSL_ATTD_GRD1_PRICE,DSL_SELF_GRD1_PRICE,GAS_ATTD_GRD1_PRICE,GAS_ATTD_GRD2_PRICE,GAS_SELF_GRD1_PRICE,GAS_SELF_GRD2_PRICE " &
        "from OUTL order by OUTL.OUTL_ID"

        dtb = QueryView(sql)
        For Each r In dtb.Rows
            ' Example: P1 3.5, P2 null and P3 0 pass the test, and the label is the id, a carriage
            ' return, then " - REG 3.5 - PREM 0 - DSL 0", since NZ prints a missing price as 0.
            If NZ(r("p1"), 0) > 0 Or NZ(r("p2"), 0) > 0 Or NZ(r("p3"), 0) > 0 Then
                ' Coordinates are converted with the invariant culture so a dot, not a regional
                ' comma, separates decimals in the KML.
                texto = " <Placemark> " & vbCr &
                  "       <name>    " & vbCr &
                  "         <![CDATA[" & r("OUTL_ID") & vbCr &
                  " - REG " & NZ(r("p1"), 0) & " - PREM " & NZ(r("p2"), 0) & " - DSL " & NZ(r("p3"), 0) & "]]>      " & vbCr &
                  "       </name>   " & vbCr &
                  "       <LookAt>  " & vbCr &
                  "         <longitude>" & vbCr & Convert.ToString(r("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & vbCr &
                  "</longitude>     " & vbCr &
                  "         <latitude>" & vbCr & Convert.ToString(r("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & vbCr &
                  "</latitude>      " & vbCr &
                  "         <range>1000</range> " & vbCr &
                  "         <tilt>0</tilt>      " & vbCr &
                  "         <heading>0</heading>      " & vbCr &
                  "       </LookAt> " & vbCr &
                  "     <styleUrl> #My_Style</styleUrl>     " & vbCr &
                  "       <Point>   " & vbCr &
                  "         <coordinates>" & Convert.ToString(r("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(r("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates> " & vbCr &
                  "       </Point>  " & vbCr &
                  "     </Placemark>      "
                sw.WriteLine(texto)
            Else
                texto = " <Placemark> " & vbCr &
                  "       <name>    " & vbCr &
                  "         <![CDATA[" & r("OUTL_ID") & "]]>    " & vbCr &
                  "       </name>   " & vbCr &
                  "       <LookAt>  " & vbCr &
                  "         <longitude>" & vbCr & Convert.ToString(r("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & vbCr &
                  "</longitude>     " & vbCr &
                  "         <latitude>" & vbCr & Convert.ToString(r("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & vbCr &
                  "</latitude>      " & vbCr &
                  "         <range>1000</range> " & vbCr &
                  "         <tilt>0</tilt>      " & vbCr &
                  "         <heading>0</heading>      " & vbCr &
                  "       </LookAt> " & vbCr &
                  "     <styleUrl> #My_Style2</styleUrl>    " & vbCr &
                  "       <Point>   " & vbCr &
                  "         <coordinates>" & Convert.ToString(r("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(r("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates> " & vbCr &
                  "       </Point>  " & vbCr &
                  "     </Placemark>      "
                sw.WriteLine(texto)
            End If

        Next
        texto = "   </Folder>   " & vbCr &
          "  </Document> " & vbCr &
          "  </kml>      "
        sw.WriteLine(texto)
        Finally
            ' Finally closes the writer and its stream even when the query or a row fails; the
            ' finished message appears only on success.
            sw.Close()
        End Try
        MsgBox("finished")
    End Sub

    ''' <summary>
    ''' Also writes Price.kml, replacing what FromPRICEToolStripMenuItem_Click produced, from
    ''' PRECIOS_COMPLETOS joined to OUTL; the inner join leaves out outlets without a
    ''' PRECIOS_COMPLETOS row.
    ''' </summary>
    Private Sub FromPriceCompletoPRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FromPriceCompletoPRToolStripMenuItem.Click
        Dim aFileStream As New FileStream(My.Settings.SettingPermissFolder & "Price.kml", FileMode.Create, FileAccess.Write)
        Dim aStreamWriter As New StreamWriter(aFileStream, System.Text.Encoding.UTF8)
        Try
        Dim Zone_Style As String = ""
        Dim Buffer As String = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>      <kml xmlns=""http://earth.google.com/kml/2.0""> " & Chr(13) &
"  <Document>  " & Chr(13) &
"  <name>Mapinfo Import</name>   " & Chr(13) &
"  <Style id=""My_Style""> " & Chr(13) &
"  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/symbol_dollar.png</href> </Icon></IconStyle>     " & Chr(13) &
"  </Style>    " & Chr(13) &
"      <Style id=""My_Style2"">      " & Chr(13) &
"  <IconStyle> <Icon> <href>https://markers.example/LogoMarkers/symbol_dollar1.png</href> </Icon></IconStyle>     " & Chr(13) &
"  </Style>    " & Chr(13) &
"    <Style id=""polystyle"">    " & Chr(13) &
"      <LineStyle>   " & Chr(13) &
"        <color>ff7faaff</color> " & Chr(13) &
"      </LineStyle>  " & Chr(13) &
"      <PolyStyle>   " & Chr(13) &
"        <fill>0</fill>    " & Chr(13) &
"      </PolyStyle>  " & Chr(13) &
"    </Style>  " & Chr(13) &
"    <Style id=""textstyle"">    " & Chr(13) &
"        <IconStyle> " & Chr(13) &
"          <Icon></Icon>   " & Chr(13) &
"        </IconStyle>      " & Chr(13) &
"        <LabelStyle>      " & Chr(13) &
"          <color>ff0000ff</color>     " & Chr(13) &
"        </LabelStyle>     " & Chr(13) &
"    </Style>  " & Chr(13) &
"    <Style id=""pointstyle"">   " & Chr(13) &
"        <LabelStyle>      " & Chr(13) &
"          <color>ff00ff00</color>     " & Chr(13) &
"        </LabelStyle>     " & Chr(13) &
"    </Style>  " & Chr(13) &
"  <Folder>    " & Chr(13) &
"  <name>Layer STORES</name>     "
        aStreamWriter.WriteLine(Buffer)
        Dim SQ As String
        SQ = "select PRECIOS_COMPLETOS.OUTL_ID,REGU,PREM,DSL,REGU1,PREM1,DSL1 ,OUTL.LATY_NUM,OUTL.Lonx_num  from PRECIOS_COMPLETOS inner join OUTL on OUTL.outl_id=PRECIOS_COMPLETOS.OUTL_ID"
        Dim Tb As DataTable = BD.QueryView(SQ)
        Dim row As Object

        For Each row In Tb.Rows
            ' Outlets with any positive REGU, PREM or DSL get My_Style and a label naming only the
            ' positive ones: REGU 4.2, PREM 0, DSL 3.9 gives "<id> - REG 4.2 - DSL 3.9".
            If (NZ(row("REGU"), 0) > 0) Or (NZ(row("PREM"), 0) > 0) Or (NZ(row("DSL"), 0) > 0) Then
                Dim LBL_desc = ""
                If (NZ(row("REGU"), 0) > 0) Then
                    LBL_desc = LBL_desc & (" - REG " & NZ(row("REGU"), 0))
                End If
                If (NZ(row("PREM"), 0) > 0) Then
                    LBL_desc = LBL_desc & (" - PREM " & NZ(row("PREM"), 0))
                End If
                If (NZ(row("DSL"), 0) > 0) Then
                    LBL_desc = LBL_desc & (" - DSL " & NZ(row("DSL"), 0))
                End If
                Buffer = " <Placemark> " & Chr(13) &
"       <name>    " & Chr(13) &
"         <![CDATA[" & row("OUTL_ID") & LBL_desc & "]]>   " & Chr(13) &
"       </name>   " & Chr(13) &
"       <LookAt>  " & Chr(13) &
"         <longitude>" & Chr(13) & Convert.ToString(row("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & Chr(13) &
"</longitude>     " & Chr(13) &
"         <latitude>" & Chr(13) & Convert.ToString(row("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & Chr(13) &
"</latitude>      " & Chr(13) &
"         <range>1000</range> " & Chr(13) &
"         <tilt>0</tilt>      " & Chr(13) &
"         <heading>0</heading>      " & Chr(13) &
"       </LookAt> " & Chr(13) &
"     <styleUrl> #My_Style</styleUrl>     " & Chr(13) &
"       <Point>   " & Chr(13) &
"         <coordinates>" & Convert.ToString(row("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(row("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates> " & Chr(13) &
"       </Point>  " & Chr(13) &
"     </Placemark>      "
                aStreamWriter.WriteLine(Buffer)
            Else
                ' Otherwise the label is built the same way from REGU1, PREM1 and DSL1 with
                ' My_Style2; when all six are zero or null the label is just the id followed by a
                ' carriage return.
                Dim LBL_desc = ""
                If (NZ(row("REGU1"), 0) > 0) Then
                    LBL_desc = LBL_desc & (" - REG " & NZ(row("REGU1"), 0))
                End If
                If (NZ(row("PREM1"), 0) > 0) Then
                    LBL_desc = LBL_desc & (" - PREM " & NZ(row("PREM1"), 0))
                End If
                If (NZ(row("DSL1"), 0) > 0) Then
                    LBL_desc = LBL_desc & (" - DSL " & NZ(row("DSL1"), 0))
                End If
                Buffer = " <Placemark> " & Chr(13) &
"       <name>    " & Chr(13) &
"       <![CDATA[" & row("OUTL_ID") & Chr(13) & LBL_desc & "]]>    " & Chr(13) &
"       </name>   " & Chr(13) &
"       <LookAt>  " & Chr(13) &
"         <longitude>" & Chr(13) & Convert.ToString(row("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & Chr(13) &
"</longitude>     " & Chr(13) &
"         <latitude>" & Chr(13) & Convert.ToString(row("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & Chr(13) &
"</latitude>      " & Chr(13) &
"         <range>1000</range> " & Chr(13) &
"         <tilt>0</tilt>      " & Chr(13) &
"         <heading>0</heading>      " & Chr(13) &
"       </LookAt> " & Chr(13) &
"     <styleUrl> #My_Style2</styleUrl>    " & Chr(13) &
"       <Point>   " & Chr(13) &
"         <coordinates>" & Convert.ToString(row("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," & Convert.ToString(row("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates> " & Chr(13) &
"       </Point>  " & Chr(13) &
"     </Placemark>      "
                aStreamWriter.WriteLine(Buffer)
            End If
        Next

        Buffer = "   </Folder>   " & Chr(13) &
"  </Document> " & Chr(13) &
"  </kml>      "
        aStreamWriter.WriteLine(Buffer)
        Finally
            aStreamWriter.Close()
        End Try
        MsgBox("finished")
    End Sub

    ''' <summary>
    ''' Writes &lt;Market_Name&gt;_Custom_kml.kml from a query the user can edit, defaulting to all
    ''' of OUTL_POI; CreateCustomKML writes the same file name, so each replaces the other's output.
    ''' </summary>
    Private Sub FromPOITToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FromPOITToolStripMenuItem.Click
        Dim objFileStream As _
       New System.IO.FileStream(My.Settings.SettingPermissFolder & Utilities.Market_Name & "_Custom_kml.kml", _
       IO.FileMode.Create, IO.FileAccess.Write)
        'Create a new StreamWriter object
        Dim objStreamWriter As New System.IO.StreamWriter(objFileStream, System.Text.Encoding.UTF8)
        Try
        Dim Content As String = "<?xml version=""1.0"" encoding=""utf-8"" standalone=""yes""?>      <kml xmlns=""http://earth.google.com/kml/2.0""> 
  <Document>  
  <name>DORVANEX Import</name>
  <Style id=""My_Style"">
  <IconStyle> <Icon> <href>http://icons.example/LogoMarkers/ball.png</href> </Icon></IconStyle>
  </Style>
    <Style id=""polystyle"">    
      <LineStyle>   
        <color>ff7faaff</color>
      </LineStyle>
      <PolyStyle>   
        <fill>0</fill>
      </PolyStyle>
    </Style>
    <Style id=""textstyle"">
        <IconStyle>
          <Icon></Icon>
        </IconStyle>
        <LabelStyle>
          <color>ff0000ff</color>
        </LabelStyle>
    </Style>
    <Style id=""pointstyle"">
        <LabelStyle>
          <color>ff00ff00</color>
        </LabelStyle>
    </Style>"
        Content += vbNewLine & "  <Folder>"
        Content += vbNewLine & "  <name>Layer STORES</name>"
        objStreamWriter.WriteLine(Content)


        Dim qO As String = "Select OUTL_ID, OUTL_NAME,  LONX_NUM, LATY_NUM  From OUTL_POI"
        ' The confirmed query must return the label in column 1 and columns named lonx_num and
        ' laty_num in any case, because the loop reads them by position and by name.
        Dim q_ As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input query:", qO)
        Dim dt As DataTable = BD.QueryView(q_)

        For Each row In dt.Rows


            ' & is replaced with "and" because a bare ampersand is not allowed in XML text; other
            ' characters in the name are written as they are.
            Content = ("     <Placemark>" & vbNewLine &
            "     <name>" & row(1).ToString.Replace("&", "and") & "        </name>" & vbNewLine &
            "   <styleUrl> #My_Style</styleUrl>" & vbNewLine &
            "     <Point>" & vbNewLine &
            "       <coordinates>" &
                            Convert.ToString(row("lonx_num"), System.Globalization.CultureInfo.InvariantCulture) & "," &
                            Convert.ToString(row("laty_num"), System.Globalization.CultureInfo.InvariantCulture) & ",0</coordinates>" &
                            vbNewLine &
            "     </Point>" & vbNewLine &
            "   </Placemark>")

            objStreamWriter.WriteLine(Content)
        Next

        Content = ("</Folder>" & vbCr &
        "  </Document>" & vbCr &
        "  </kml>")

        objStreamWriter.WriteLine(Content)

        Finally
            ' The writer is closed even when the query or a row fails, leaving whatever part of
            ' the KML was already written.
            objStreamWriter.Close()
        End Try

        MsgBox("finished creating KML...")
    End Sub

    ''' <summary>
    ''' Same missing-photo report as TS_BTN_CheckFotos_Click, written with qualified names and
    ''' one-line If statements; the line layout and the web and disk rules match.
    ''' </summary>
    Private Sub CheckFotosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckFotosToolStripMenuItem.Click
        'Check for missing Photos

        Dim r1 As DataRow
        Dim dt1 As New DataTable

        Dim fs As New FileStream(My.Settings.SettingPermissFolder + "Missing Photos " + Utilities.Market_Name + ".txt", FileMode.Create, FileAccess.Write)
        Dim g As New StreamWriter(fs, System.Text.Encoding.UTF8)

        Try
        dt1 = BD.queryDataTable("Select OUTL.*,LK1.Spanish as TipoOper, LK.Spanish as JefeZona from (OUTL left join LK on LK.BASE_CODE=OUTL.JEFE_ZONA_ID and LK.LK_GRP_NAME like 'JEFE_ZONA') " & _
                                " left join LK as LK1 on LK1.BASE_CODE=OUTL.TYPE_OF_OPERATION and LK1.LK_GRP_NAME like 'TYPE_OF_OPERATION' " & _
                                " order by OUTL_ID")

        g.WriteLine("ID Marca Nombre      Zona  Bombas Gas  Mangueras   p1_offr_ans Gas Vol   JefeZona    Address     Municipio   Tipo Operacion    Foto  Encuesta    FOTO X      Comentarios")
        If dt1.Rows.Count > 0 Then
            For I = 0 To dt1.Rows.Count - 1
                r1 = dt1.Rows(I)
                Dim line = ""
                line = r1("OUTL_ID").ToString
                line = line & "|" + r1("P1_BR_NAME").ToString
                line = line & "|" + r1("OUTL_NAME").ToString
                line = line & "|" + r1("zona_ID").ToString
                line = line & "|" + Class1.NZ(r1("GAS_ATTD_PUMPS"), 0).ToString
                line = line & "|" + Class1.NZ(r1("GAS_ATTD_NOZZLES"), 0).ToString
                line = line & ("|" & Class1.NZ(r1("p1_offr_ans"), 0))
                line = line & ("|" & Class1.NZ(r1("P1_VOL"), 0))
                line = line & ("|" & Class1.NZ(r1("JefeZona"), 0))
                line = line & ("|" & Class1.NZ(r1("Address"), 0))
                line = line & ("|" & Class1.NZ(r1("Municipio").ToString, 0))
                line = line & ("|" & Class1.NZ(r1("TipoOper"), 0))

                ' Web mode checks only the A and L pictures by URL; on disk any of A, B or C
                ' counts as the main photo.
                If Utilities.Photos_Dir.ToUpper.StartsWith("HTTP") And My.Settings.LOCAL_PHOTOS_DIR = "" Then
                    If Production_Routines.ExistWebPic(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "A.JPG") = False Then line = line & "|" + "sin A" Else line = line & "|"
                    If Production_Routines.ExistWebPic(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "L.JPG") = False Then line = line & "|" + "sin L" Else line = line & "|"
                    line = line & "|" + r1("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    g.WriteLine(line)
                Else
                    ' As in the other report, the shared Utilities.Photos_Dir is overwritten with
                    ' the local folder.
                    If My.Settings.LOCAL_PHOTOS_DIR <> "" Then Utilities.Photos_Dir = My.Settings.LOCAL_PHOTOS_DIR
                    If File.Exists(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "A.JPG") = False Then
                        If File.Exists(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "B.JPG") = False Then
                            If File.Exists(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "C.JPG") = False Then line = line & "|" + "sin Foto" Else line = line & "|"
                        Else
                            line = line & "|"
                        End If
                    Else
                        line = line & "|"
                    End If

                    If File.Exists(Utilities.Photos_Dir + r1("OUTL_ID").ToString + "L.JPG") = False Then line = line & "|" + "sin L" Else line = line & "|"
                    line = line & "|" + r1("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    g.WriteLine(line)


                End If

            Next
        End If
        Finally
            g.Close()
        End Try

        MsgBox("END! please chek the file: C:\Missing Photos.txt")
    End Sub

    ''' <summary>
    ''' Renames every file in the permission folder to a numeric name: the digits of the base name,
    ''' optionally raised by a prefix the user types, followed by the base name's last character and
    ''' .JPG.
    ''' </summary>
    Private Sub CambiarNombreConPrefijoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarNombreConPrefijoToolStripMenuItem.Click
        Dim s As String, filename As String
        Dim dir As DirectoryInfo
        Dim files() As System.IO.FileInfo
        Dim photoFile As FileInfo
        Dim prefijo As String

        s = My.MySettings.Default.SettingPermissFolder

        dir = New DirectoryInfo(s)
        files = dir.GetFiles()
        ' An empty answer or Cancel skips the whole loop.
        prefijo = InputBox("Enter Photos Prefix (67000)", "Prefix")

        If prefijo = String.Empty Then
            MessageBox.Show("Either you did not type a prefix or you clicked on 'CANCEL'.")
        Else
            For Each photoFile In files
                Dim s1 As String
                Dim posfijo As String
                Dim numero As Integer
                s1 = photoFile.Name

                'remove jpg 
                If s1.EndsWith(".JPG", StringComparison.Ordinal) Then
                    s1 = s1.Replace(".JPG", "")
                ElseIf s1.EndsWith(".jpg", StringComparison.Ordinal) Then
                    s1 = s1.Replace(".jpg", "")
                End If
                'remove last character
                posfijo = s1.Substring(s1.Length - 1, 1)
                ' The last character of the base name is kept as the suffix and removed with
                ' Replace, which removes every occurrence of that character; 231A.JPG gives suffix
                ' A and base 231.
                s1 = s1.Replace(posfijo, "")
                Try
                    ' GetNumberFromStringUsingSB keeps only the digits and throws when there are
                    ' none; the Catch reports that and moves to the next file.
                    numero = GetNumberFromStringUsingSB(s1)
                    ' prefijo is text compared with 0, so VB converts it to a number. A prefix of
                    ' 0 only normalises the name to <number><SUFFIX>.JPG with the suffix
                    ' upper-cased, and a non-numeric prefix throws here for every file.
                    If prefijo = 0 Then
                        File.Move(photoFile.FullName, Trim(s & "\" & numero.ToString & posfijo.ToUpper & ".JPG"))
                    Else
                        ' Files whose number is below prefix * 1000 + 999 get the prefix added
                        ' numerically: with prefix 67000, 231A.JPG has number 231, below 67000999,
                        ' so it moves to 67231A.JPG. Larger numbers are left untouched.
                        If numero < (Convert.ToInt32(prefijo) * 1000 + 999) Then 'el numero es menor que el prefijo que ingreso el usuario 309
                            numero = prefijo + numero
                            ' File.Move throws when the target name already exists; the Catch
                            ' shows the message and the loop goes on with the next file.
                            File.Move(photoFile.FullName, s & "\" & numero.ToString & posfijo & ".JPG")
                        Else
                            'no cambiar, pasar al siguiente item
                        End If
                    End If

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next
            MsgBox("Done...")
        End If
    End Sub

    Private Sub ImportPricesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImportPricesToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Builds, without running it, an INSERT ... SELECT that copies every column the named source
    ''' table shares with OUTL, and puts the statement on the clipboard to be run by hand.
    ''' </summary>
    Private Sub MigrarFromOUTLbkpToOUTlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MigrarFromOUTLbkpToOUTlToolStripMenuItem.Click


        Try
            Dim tablita As String = InputBox("from what table.  example: SAPPORO_2017.OUTL", "Table")


            Dim outl_id As String = ""

            Dim TAB_OUTL_1 As DataTable
            ' LIMIT 0 returns no rows but still yields each table's column list.
            TAB_OUTL_1 = BD.QueryView("select * from OUTL limit 0")
            Dim TAB_OUTL_2 As DataTable
            TAB_OUTL_2 = BD.QueryView("Select * from " & tablita & " limit 0")
            Dim missing As String = ""
            Dim Col_string_INSERT As String = "INSERT into OUTL ("
            Dim Col_string_SELECT As String = " select "

            For Each column1 As DataColumn In TAB_OUTL_1.Columns
                Dim existo As Boolean = False
                For Each column2 As DataColumn In TAB_OUTL_2.Columns

                    ' Names match ignoring case; the insert list uses the source spelling and the
                    ' select list the OUTL spelling, which the database treats as the same column.
                    ' The matched source column is removed and the inner loop left at once, so the
                    ' removal does not disturb the loop and later searches get shorter.
                    If column1.ColumnName.ToUpper = column2.ColumnName.ToUpper Then
                        Col_string_INSERT += "`" & column2.ColumnName & "`,"
                        Col_string_SELECT += "`" & column1.ColumnName & "`,"
                        existo = True
                        TAB_OUTL_2.Columns.Remove(column2.ColumnName)
                        Exit For
                    End If

                Next
                If existo = False Then
                    missing += column1.ColumnName & "     "
                End If

            Next
            ' The trailing comma left by the loop is cut from both lists before closing the insert
            ' list and naming the source table in the select, giving e.g. INSERT into OUTL
            ' (`OUTL_ID`,`OUTL_NAME`) then select `OUTL_ID`,`OUTL_NAME` from the source.
            Col_string_INSERT = Col_string_INSERT.Substring(0, Col_string_INSERT.Length - 1) & ")" & vbCr
            Col_string_SELECT = Col_string_SELECT.Substring(0, Col_string_SELECT.Length - 1) & " from " + tablita


            Dim STR As String = Col_string_INSERT & Col_string_SELECT
            Clipboard.Clear()
            Clipboard.SetText(STR)
            MsgBox("done")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub SetGoogleAddressByLatLonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetGoogleAddressByLatLonToolStripMenuItem.Click
        Dim frm As New frmGoogleAddress
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes POLYGONE.kml with one polygon placemark per area whose level2 matches the LIKE
    ''' pattern, tracing the area's points in SeqNum order.
    ''' </summary>
    Private Sub CreateKmlFromAREASToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateKmlFromAREASToolStripMenuItem.Click
        Dim fs As FileStream = New FileStream(My.Settings.SettingPermissFolder & "POLYGONE.kml", FileMode.Create, FileAccess.Write)

        ' Write the data to the file, byte by byte.
        Dim myStreamWriter As StreamWriter = New StreamWriter(fs, System.Text.Encoding.UTF8)
        Dim mystring As String = "<?xml version=""1.0"" encoding=""utf-8""?> " & _
" <kml xmlns=""http://www.opengis.net/kml/2.2"">" & _
"  <Document>" & _
"  <name>DORVANEX</name>" & _
" "
        myStreamWriter.WriteLine(mystring)
        ' The loop relies on this ordering by Area_Name and then SeqNum: a change of name closes
        ' the current polygon and opens the next, so two areas sharing a name end up in one
        ' polygon.
        Dim mydt As DataTable = BD.QueryView("select " & _
                    "Area_Name,Lat,Lon,SeqNum from AREAS inner join AREAS_COORDINATES on AREAS_COORDINATES.area_id=AREAS.area_id " & _
                    "where AREAS.level2 like ' LIMA' " & _
                    "order by Area_Name,SeqNum ")
        Dim tmpAreaName As String = ""
        Dim tmpCount As Integer = 0
        For Each mrow In mydt.Rows

            If tmpAreaName <> mrow("Area_Name") Then
                tmpAreaName = mrow("Area_Name")
                ' tmpCount is still 0 only for the first area, where there is no open polygon to
                ' close.
                If tmpCount = 0 Then

                Else
                    mystring = "   </coordinates>    " & vbCr & _
                               "  </LinearRing>     " & vbCr & _
                               "  </outerBoundaryIs>      " & vbCr & _
                               "  </Polygon>  " & vbCr & _
                               "  </Placemark>      "
                    myStreamWriter.WriteLine(mystring)
                End If
                mystring = " <Placemark> " & vbCr & _
                              "     <name>" & tmpAreaName & "</name>      " & vbCr & _
                              "     <Style>     " & vbCr & _
                              "     <PolyStyle> " & vbCr & _
                               "     <color>7fff8080</color> " & vbCr & _
                               "     </PolyStyle>      " & vbCr & _
                              "     </Style>    " & vbCr & _
                              "     <Region>    " & vbCr & _
                               "     </Region>   " & vbCr & _
                             "     <Polygon>   " & vbCr & _
                              "     <outerBoundaryIs> " & vbCr & _
                              "     <LinearRing>      " & vbCr & _
                               "     <coordinates>     "
                myStreamWriter.WriteLine(mystring)

            End If
            tmpCount += 1
            ' Each point is written as lon,lat followed by a space, the KML coordinate order.
            mystring = mrow("lon") & "," & mrow("lat") & " "

            myStreamWriter.WriteLine(mystring)
        Next

        ' After the loop the last polygon is closed together with Document and kml.
        mystring = "   </coordinates>    " & vbCr & _
                               "   </LinearRing>     " & vbCr & _
                               "   </outerBoundaryIs>      " & vbCr & _
                               "   </Polygon>  " & vbCr & _
                               "   </Placemark>      " & vbCr & _
                                "   </Document> </kml>      "

        myStreamWriter.WriteLine(mystring)

        myStreamWriter.Close()

        MsgBox("finished")
    End Sub

    ''' <summary>
    ''' Geocodes each row of a user-editable query against sicom_2018, marks every station found on
    ''' the map, stores its coordinates back into the table and exports the found rows through
    ''' Create_Custom_KML.
    ''' </summary>
    Private Sub SicomXOMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SicomXOMToolStripMenuItem.Click
        Utilities.objectsMark.Markers.Clear()
        Dim dt_For_KML As New DataTable
        With dt_For_KML
            .Columns.Add("Label1", GetType(String))
            .Columns.Add("Label2", GetType(String))
            .Columns.Add("LATY_NUM", GetType(Double))
            .Columns.Add("LONX_NUM", GetType(Double))
        End With

        Dim dw As DataRow

        Dim qq1 = "select * From sicom_2018 Where sicom_2018.MAYORISTA_QUE_LE_ABASTECE Like '%PETROMIL%'"

        ' The default query is shown for editing and whatever the user confirms runs as it stands.
        Dim q1st = DORVANEXInputBox.DORVANEXCollectDataInput1("Choose Items to create KML with via the query below:" & vbCrLf &
                                                    "Must include Label1, Label2, LONX_NUM, LATY_NUM, Brand ", qq1)

        ' The query must return DIRECCION, CIUDAD, DEPARTAMENTO, RAZON_SOCIAL_OPERADOR,
        ' NOMBRE_DEL_ESTABLECIMIENTO and sicom_dorvanex_id, since all are read by name below; a
        ' missing one throws.
        Dim dt As DataTable = BD.QueryView(q1st)

        For rowIndex As Integer = 0 To dt.Rows.Count - 1

            ' The search text is address, city and department joined by spaces, with Colombia
            ' appended.
            Dim search_string As String = dt.Rows(rowIndex).Item("DIRECCION") & " " & dt.Rows(rowIndex).Item("CIUDAD") & " " &
                                           dt.Rows(rowIndex).Item("DEPARTAMENTO") & " Colombia"

            Dim addr As New GMap.NET.PointLatLng
            addr = Geocode_with_Here(search_string)

            ' A latitude of 0 is taken as no result, so such rows get no marker, no KML row and no
            ' database update.
            If addr.Lat <> 0 Then
                Dim mm0 As New GMap.NET.WindowsForms.Markers.GMarkerGoogle(addr, GMarkerGoogleType.green)
                mm0.ToolTipText = dt.Rows(rowIndex).Item("RAZON_SOCIAL_OPERADOR") & vbNewLine & search_string
                Utilities.objectsMark.Markers.Add(mm0)
                dw = dt_For_KML.NewRow
                dw.Item("Label1") = dt.Rows(rowIndex).Item("RAZON_SOCIAL_OPERADOR") & vbNewLine &
                                     dt.Rows(rowIndex).Item("NOMBRE_DEL_ESTABLECIMIENTO")
                dw.Item("Label2") = dt.Rows(rowIndex).Item("DIRECCION") & " " & dt.Rows(rowIndex).Item("CIUDAD") & " " &
                                           dt.Rows(rowIndex).Item("DEPARTAMENTO")
                ' The KML table keeps the geocoded point, with Label1 holding operator and
                ' establishment names on two lines and Label2 the address.
                dw.Item("LATY_NUM") = addr.Lat
                dw.Item("LONX_NUM") = addr.Lng
                dt_For_KML.Rows.Add(dw)
                ' Coordinates are stored by sicom_dorvanex_id, so running the same query again
                ' overwrites them.
                BD.QueryUpdate(
                    "Update sicom_2018 Set LATY_NUM=" & addr.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", LONX_NUM=" & addr.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where sicom_dorvanex_id=" &
                    dt.Rows(rowIndex).Item("sicom_dorvanex_id"))
            End If

        Next

        ' The export receives only the rows that were found, in query order.
        Create_Custom_KML(dt_For_KML, True)
    End Sub

	''' <summary>
	''' Geocodes the address of the outlet last clicked on the map with GMap.NET's Google provider
	''' and drops markers at the result.
	''' </summary>
	Private Sub PLOTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PLOTToolStripMenuItem.Click
		Try
			Dim address As String

			If Model = "JPCST" Then
				' JPCST reads ADDRESS alone without NZ, so a null address fails the String
				' conversion and lands in the Catch. Other models join ADDRESS, Municipio and
				' Departamento with commas; MySQL CONCAT returns null when any part is null, and
				' NZ then gives an empty string, which triggers the missing-address message. No
				' matching outlet makes Rows(0) throw into the Catch.
				address = BD.QueryView("Select ADDRESS, OUTL_NAME from OUTL Where OUTL_ID=" & CLng(Outlet_Clicked)).Rows(0)(0)
			ElseIf Model = "LAGAS" Then
				address = Class1.NZ(BD.QueryView("Select Concat(ADDRESS, ',',Municipio,',',Departamento ) As Address From OUTL Where OUTL_ID=" & CLng(Outlet_Clicked)).Rows(0)(0), "")
			Else
				address = Class1.NZ(BD.QueryView("Select Concat(ADDRESS, ',',Municipio,',',Departamento) As Address From OUTL Where OUTL_ID=" & CLng(Outlet_Clicked)).Rows(0)(0), "")
			End If

			If address = "" Then
				MsgBox("Outlet's Address is missing...")
				Exit Sub
			End If

			' status1 starts as UNKNOWN_ERROR, so it reads OK only when GetPoint sets it.
			Dim status1 As GeoCoderStatusCode = GeoCoderStatusCode.UNKNOWN_ERROR
			Dim pos1 = GMapProviders.GoogleMap.GetPoint(address, status1)

			Dim marker As GMarkerGoogle

			' A point with status OK gets a green marker and the map is centred on it.
			If (pos1.HasValue AndAlso status1 = GeoCoderStatusCode.OK) Then

				marker = New GMarkerGoogle(pos1.Value, GMarkerGoogleType.green)

				marker.ToolTipText = address
				objectsMark.Markers.Add(marker)

				DORVANEXMap.Position = New PointLatLng(pos1.Value.Lat, pos1.Value.Lng)

			End If

			' A blue dot is added whenever a point came back, whatever the status, so a successful
			' lookup leaves a green marker and a blue dot at the same spot, while a point without
			' OK status only gets the blue dot and the map does not move.
			If pos1.HasValue Then
			marker = New GMarkerGoogle(pos1.Value, GMarkerGoogleType.blue_dot)

			marker.ToolTipText = address
			objectsMark.Markers.Add(marker)
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

    Private Sub TCDataEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TCDataEntryToolStripMenuItem.Click


    End Sub

    Private Sub HPXLSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HPXLSToolStripMenuItem.Click
        Utilities.Create_XLS_Colombia()
    End Sub

    Private Sub PowerPointHPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PowerPointHPToolStripMenuItem.Click
        Utilities.Generate_POWERPOINT(DORVANEXMap)
    End Sub

    ''' <summary>
    ''' Copies template values onto outlets: for each OUTL_TEMPLATE row with TACTIC_DESC 8, every
    ''' OUTL row with type_of_operation 8 and the same p1_br_name is updated with the template's
    ''' columns and gets FROM_TEMPLATE=1.
    ''' </summary>
    Private Sub ApplyTemplateToEDSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplyTemplateToEDSToolStripMenuItem.Click

        Dim DT_Template As DataTable = BD.QueryView("SELECT * from OUTL_TEMPLATE where TACTIC_DESC=8 ;")
        Dim DT_OUTL As DataTable = BD.QueryView("Select * from OUTL where type_of_operation=8")
        Dim Count As Integer = 0
        Dim Rws() As DataRow
        For Each Rw As DataRow In DT_Template.Rows
            ' Single quotes in the brand are doubled because DataTable.Select takes quoted string
            ' literals; a brand written A'B becomes 'A''B' in the filter.
            Rws = DT_OUTL.Select("(p1_br_name='" & Rw("p1_br_name").ToString.Replace("'", "''") & "')")
            For Each drw1 As DataRow In Rws
                Dim QUERY As String = "update OUTL set "
                For Each col As DataColumn In DT_Template.Columns
                    ' Identity, location, name, address, zone, traffic and tactic columns, and any
                    ' column whose name contains OVRD, are never copied. OUTL_ID, LONX_NUM and
                    ' LATY_NUM are compared in exact case, the rest after upper-casing.
                    If col.ColumnName <> "OUTL_ID" And col.ColumnName <> "LONX_NUM" And col.ColumnName <> "LATY_NUM" And
                        col.ColumnName.ToUpper() <> "PLANTILLA_NAME" And col.ColumnName.ToUpper() <> "ADDRESS2_TRAFFIC" And
                        col.ColumnName.ToUpper() <> "OUTL_NAME" And col.ColumnName.ToUpper() <> "DSL_ADR2_AADT_TRAFF" And
                        col.ColumnName.ToUpper() <> "CNG_ADDR1_TRAFF" And col.ColumnName.ToUpper() <> "CNG_ADDR2_TRAFF" And
                        col.ColumnName.ToUpper() <> "ADDRESS2_BARRIER" And col.ColumnName.ToUpper() <> "ADDRESS2_THRU_LANES" And
                        col.ColumnName.ToUpper() <> "ACCESS_2_PRIMARY_ST" And col.ColumnName.ToUpper() <> "ACCESS_TO_3RD_STREET" And
                        col.ColumnName.ToUpper() <> "ADDRESS" And col.ColumnName.ToUpper() <> "DEPARTAMENTO" And
                        col.ColumnName.ToUpper() <> "MUNICIPIO" And
                        col.ColumnName.ToUpper() <> "JEFE_ZONA_ID" And
                        col.ColumnName.ToUpper() <> "ADDRESS_SECONDARY" And
                        col.ColumnName.ToUpper() <> "ADDRESS_PRIMARY" And
                        col.ColumnName.ToUpper() <> "TACTIC_DESC" And
                            Not col.ColumnName.ToString.ToUpper.Contains("OVRD") And
                        col.ColumnName.ToUpper() <> "ID" And
                        col.ColumnName.ToUpper() <> "TACTIC_ID" Then
                        ' Select Case True takes the first matching case, so Double columns go to
                        ' the Double/Decimal branch and the next branch catches only Single; both
                        ' quote the value. Integer and Byte values go unquoted, strings get
                        ' backslashes and quotes escaped, and DateTime values are quoted or
                        ' written as NULL. Nulls in numeric columns become 0 through NZ.
                        Select Case True
                            Case col.DataType.ToString.Contains("Int") Or col.DataType.ToString.Contains("Byte")
                                QUERY &= "`" & col.ColumnName & "`=" & Class1.NZ(Rw(col.ColumnName), 0) & ","
                            Case col.DataType.ToString.Contains("Double") Or col.DataType.ToString.Contains("Decimal")
                                QUERY &= "`" & col.ColumnName & "`='" & Class1.NZ(Rw(col.ColumnName), 0) & "',"
                            Case col.DataType.ToString.Contains("Double") Or col.DataType.ToString.Contains("Single")
                                QUERY &= "`" & col.ColumnName & "`='" & Class1.NZ(Rw(col.ColumnName), 0) & "',"
                            Case col.DataType.ToString.Contains("String")
                                QUERY &= "`" & col.ColumnName & "`='" & Class1.NZ(Rw(col.ColumnName), "").ToString.Replace("\", "\\").Replace("'", "''") & "',"
                            Case col.DataType.ToString.Contains("DateTime")
                                QUERY &= "`" & col.ColumnName & "`=" &
                                            If(IsDBNull(Rw(col.ColumnName)), "NULL", "'" & Utilities.AssembleDateTime(Rw(col.ColumnName)) & "'") & ","
                            Case Else
                                ' A column of an unlisted type only shows this message and is left
                                ' out of the statement.
                                MsgBox("no esta seteado este tipo de columna")
                        End Select
                    End If
                Next
                ' The trailing comma is cut, then the outlet is targeted by its ID column and
                ' flagged as filled from a template. An outlet matched by several template rows is
                ' updated, and counted, once per row, the last one winning.
                QUERY = QUERY.Substring(0, QUERY.Length - 1)
                QUERY &= ",FROM_TEMPLATE=1 where ID=" & drw1("ID")
                BD.QueryUpdate(QUERY)
                Count += 1
            Next
        Next
        MsgBox("DONE " & Count)

    End Sub

    ''' <summary>
    ''' Imports survey answers: every .txt file and then every .xml file in the chosen folder goes
    ''' through readXML, one OUTL update per file.
    ''' </summary>
    Private Sub ReadXMLSurveyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReadXMLSurveyToolStripMenuItem.Click
        Dim folderBrowser = New FolderBrowserDialog()
        folderBrowser.Description = "Select the directory."
        ' Set to prevent creating a new folder
        folderBrowser.ShowNewFolderButton = False

        ' Show the dialog
        Dim dialogResult As DialogResult = folderBrowser.ShowDialog()

        ' Check for conditions
        If dialogResult = DialogResult.OK Then

            Dim d As New DirectoryInfo(folderBrowser.SelectedPath)
            Dim TxtFiles As FileInfo() = d.GetFiles("*.txt")
            Dim txtfile As FileInfo

            Dim Percent As Double = 0
            For Each txtfile In TxtFiles
                readXML(txtfile.FullName)
                Percent = Percent + 1
                ' The title shows the share of .txt files done, e.g. 3 of 4 shows 75; the .xml
                ' pass does not update it.
                Me.Text = Percent / TxtFiles.Count * 100
            Next

            Dim Files As FileInfo() = d.GetFiles("*.xml")
            Dim file As FileInfo
            For Each file In Files
                readXML(file.FullName)
            Next
        End If
    End Sub

    Private Sub CreateAreasFromFlujosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateAreasFromFlujosToolStripMenuItem.Click
        ' One territory polygon per distinct positive TC_TERRITORY; the query handed to setareas
        ' lists latitude first and longitude second because setareas fills its new rows by column
        ' position.
        Dim DT As DataTable = BD.QueryView("select distinct TC_TERRITORY from FLUJOS where TC_TERRITORY>0")

        For I = 0 To DT.Rows.Count - 1
            setareas("select LatiY as laty_num, LongX as lonx_num, TC_TERRITORY from FLUJOS where TC_TERRITORY= " & DT.Rows(I).Item("TC_TERRITORY"))
        Next
        MsgBox("Finished")

    End Sub

    Private Sub LoadTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadTableToolStripMenuItem.Click
        ' Product columns depend on Active_Product: with 2 the query reads p2_br_name, p2_offr_ans
        ' and p2_vol.
        Dim dt As DataTable = BD.queryDataTable("Select outl_id, Concat(outl_id,' / ',outl_name) as Name, outl_name, p" + CStr(Active_Product) + "_br_name,TYPE_OF_OPERATION, p" + CStr(Active_Product) + "_offr_ans, p" + CStr(Active_Product) + "_vol,  laty_num ,lonx_num From hkdoNE2015.OUTL Order by outl_id;")

        Dim Logo As String = Logos_Dir + "yellow_small.png"
        ' The logo is loaded once and the same Bitmap is given to every marker.
        Dim defaultImage = TryCast(Image.FromFile(Logo), Bitmap)

        Dim marker As GMapMarkerImage

        For fila As Integer = 0 To dt.Rows.Count - 1
            Dim r_dr As DataRow = dt.Rows(fila)
            marker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(r_dr("LATY_NUM"), r_dr("LONX_NUM")), defaultImage, False)
            With marker
                .Size = New Size(19, 19)
                .IsVisible = True
                ' Tags are TMP_LAYER| followed by the outlet id, and the tooltip shows the id /
                ' name line and the active product's brand.
                .Tag = "TMP_LAYER|" & r_dr("OUTL_ID")
                .ToolTip = New GMapRoundedToolTip(marker)
                .ToolTipMode = MarkerTooltipMode.OnMouseOver
                .ToolTipText = r_dr("Name") & vbNewLine & r_dr("P" & CStr(Active_Product) & "_BR_NAME")
                .ToolTip.Fill = Brushes.WhiteSmoke
            End With
        Next

    End Sub

    Private Sub TradeAreaPPTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TradeAreaPPTToolStripMenuItem.Click
        Utilities.Generate_TRADE_AREA_POWERPOINT(DORVANEXMap)
        MsgBox("Finito...")
    End Sub

    Private Sub TestBufferToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestBufferToolStripMenuItem.Click
        Dim StringGeometry As String
        Try
            ' Two statements in one call: the first stores a fixed line in the session variable
            ' @g1, the second buffers it by 0.0005 in the coordinates' own units and returns the
            ' outline as WKT text.
            StringGeometry = "SET @g1 = ST_GEOMFROMTEXT('LineString(6.537951 -75.085223, 6.537186 -75.08533, 6.536359 -75.084192, 6.536075 -75.078249)'); " &
                             "Select ST_AsText(ST_BUFFER(@g1, .0005));"
            StringGeometry = BD.QueryView(StringGeometry).Rows(0).Item(0).ToString
            Dim lenght As Integer = Len(StringGeometry)
            ' Mid from position 10 drops the nine characters of POLYGON(( at the start; the next
            ' Mid shortens the text by three characters at the end before it is drawn.
            StringGeometry = Mid(StringGeometry, 10, Len(StringGeometry) - 1)
            StringGeometry = Mid(StringGeometry, 1, Len(StringGeometry) - 3)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Drawing runs only after the query and trimming succeeded, because the Catch leaves the
        ' handler.
        Utilities.Draw_Street_Polygon_Buffer(StringGeometry, DORVANEXMap)
    End Sub

    ''' <summary>
    ''' Writes &lt;Market_Name&gt;_Custom_kml.kml from an editable outlet query, defaulting to the
    ''' outlets linked to area 1 in AREAS_OUTL.
    ''' </summary>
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
            ' The name is column 0 with & replaced by "and", a line break, a slash and column 1 as
            ' it is; coordinates come from lonx_num and laty_num by name.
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

    ''' <summary>
    ''' Reads one survey file, which must hold a dorvanex root with every element used below, and
    ''' turns it into a single UPDATE of the OUTL row named by its OUTL_ID element.
    ''' </summary>
    Sub readXML(ByVal fileName As String)
        Try
            Dim text As String = File.ReadAllText(fileName)
            Dim XMLString As String

            XMLString = text

            ' The text is re-encoded as UTF-8 bytes and loaded from a memory stream positioned at
            ' its start.
            Dim MyByteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(XMLString)
            Dim MyMemorystream As New IO.MemoryStream(MyByteArray)
            MyMemorystream.Flush()
            MyMemorystream.Position = 0

            Dim Xml As New Xml.XmlDocument
            ' With XmlResolver set to Nothing, external DTDs and entities are not fetched while
            ' loading.
            Xml.XmlResolver = Nothing
            Xml.Load(MyMemorystream)

            Dim result As String = "update OUTL set "
            ' SelectSingleNode returns Nothing for a missing element, so InnerText throws and the
            ' Catch shows the message with nothing written. Quotes are removed from the brand.
            Dim P3_BR_NAME As String = Xml.SelectSingleNode("/dorvanex/P3_BR_NAME").InnerText().Replace("'", "")
            Dim P3_VOL As String = Xml.SelectSingleNode("/dorvanex/P3_VOL").InnerText
            ' An empty P3_VOL becomes 0; a non-numeric one is taken as the brand name and the
            ' volume set to 0, so a P3_VOL of closed gives P3_BR_NAME closed and P3_VOL 0.
            If P3_VOL.Length = 0 Then
                P3_VOL = "0"
            Else
                If IsNumeric(P3_VOL) = False Then
                    P3_BR_NAME = P3_VOL
                    P3_VOL = 0
                End If
            End If

            result &= "P3_BR_NAME='" & P3_BR_NAME.Replace("'", "").Replace("\", "\\") & "',"
            result &= "P3_VOL= " & SqlNumber(P3_VOL) & ","
            ' Fields passed straight to SqlNumber must hold a number; an empty one throws
            ' FormatException, so the file is reported and skipped. Only the fields with an empty
            ' check below default to 0.
            result &= "CST_STORE_TYPE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_STORE_TYPE").InnerText) & ","
            result &= "CST_PRICE_RATE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_PRICE_RATE").InnerText) & ","
            result &= "CST_MERCH_RATE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_MERCH_RATE").InnerText) & ","
            Dim Valornumerico As String = Xml.SelectSingleNode("/dorvanex/HOURS_CST_NOT_OFRD").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "HOURS_CST_NOT_OFRD= " & SqlNumber(Valornumerico) & ","

            result &= "CST_INSIDE_APPEARANCE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_INSIDE_APPEARANCE").InnerText) & ","
            result &= "CST_PED_RATE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_PED_RATE").InnerText) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_DED_PARK_SPACES").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_DED_PARK_SPACES= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/NO_OF_REGISTERS").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "NO_OF_REGISTERS= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_SEATS").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_SEATS= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_COOLER_DOORS").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_COOLER_DOORS= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_SELLING_AREA").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_SELLING_AREA= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_GONDOLAS_SIZE").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_GONDOLAS_SIZE= " & SqlNumber(Valornumerico) & ","
            Valornumerico = Xml.SelectSingleNode("/dorvanex/CST_GONDOLAS").InnerText
            If Valornumerico.Length = 0 Then
                Valornumerico = 0
            End If
            result &= "CST_GONDOLAS= " & SqlNumber(Valornumerico) & ","
            result &= "CST_WINE_LIQUOR= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_WINE_LIQUOR").InnerText) & ","
            result &= "CST_FF_MODULE= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_FF_MODULE").InnerText) & ","
            result &= "CST_HOT_DRINKS= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_HOT_DRINKS").InnerText) & ","
            result &= "CST_CIGARRETES= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_CIGARRETES").InnerText) & ","
            result &= "CST_LOTO= " & SqlNumber(Xml.SelectSingleNode("/dorvanex/CST_LOTO").InnerText) & " "

            Valornumerico = Xml.SelectSingleNode("/dorvanex/OUTL_ID").InnerText

            If Valornumerico.Length = 0 Then
                ' An empty OUTL_ID falls back to a fixed outlet id.
                Valornumerico = 1242
            End If

            result &= " where outl_id=" & SqlNumber(Valornumerico)
            ' The single UPDATE runs only after every field has been read and checked, so a bad
            ' field never leaves a half-updated row.
            BD.QueryUpdate(result)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one territory polygon from the points a query returns: each point gets four corner
    ''' points 0.0005 away, the convex hull of all of them is taken, and savePoly stores it under
    ''' the name TC plus the first row's TC_TERRITORY.
    ''' </summary>
    Public Sub setareas(ByVal query As String)

        Dim dt As DataTable

        Dim nr As DataRow
        dt = BD.QueryView(query)
        Dim finde As Boolean = False


        If dt.Rows.Count > 0 Then


            ' The For limit is evaluated once, so only the original rows are expanded, never the
            ' added corners. Columns 0 and 1 are set by position, so the query must return
            ' latitude then longitude. Point (10.0, -84.0) adds (9.9995, -84.0005), (10.0005,
            ' -83.9995), (9.9995, -83.9995) and (10.0005, -84.0005).
            For i As Integer = 0 To dt.Rows.Count - 1

                nr = dt.NewRow
                nr(0) = dt.Rows(i)("lATY_NUM") - 0.0005
                nr(1) = dt.Rows(i)("LONX_NUM") - 0.0005
                dt.Rows.Add(nr)

                nr = dt.NewRow
                nr(0) = dt.Rows(i)("lATY_NUM") + 0.0005
                nr(1) = dt.Rows(i)("LONX_NUM") + 0.0005
                dt.Rows.Add(nr)

                nr = dt.NewRow
                nr(0) = dt.Rows(i)("lATY_NUM") - 0.0005
                nr(1) = dt.Rows(i)("LONX_NUM") + 0.0005
                dt.Rows.Add(nr)

                nr = dt.NewRow
                nr(0) = dt.Rows(i)("lATY_NUM") + 0.0005
                nr(1) = dt.Rows(i)("LONX_NUM") - 0.0005
                dt.Rows.Add(nr)

            Next

            If dt.Rows.Count > 0 Then
                ' When the last row differs from the first in both coordinates, a copy of the
                ' first point is appended before the hull is taken.
                If dt.Rows(0).Item("LATY_NUM") <> dt.Rows(dt.Rows.Count - 1).Item("LATY_NUM") And dt.Rows(0).Item("LONX_NUM") <> dt.Rows(dt.Rows.Count - 1).Item("LONX_NUM") Then
                    nr = dt.NewRow
                    nr(0) = dt.Rows(0)("lATY_NUM")
                    nr(1) = dt.Rows(0)("LONX_NUM")
                    dt.Rows.Add(nr)
                End If
            End If
            Dim hull As List(Of PointLatLng) = Utilities.Create__ConvexHull(dt, True)

            ' Row 0 is always an original query row, so its TC_TERRITORY names the polygon.
            savePoly(hull, "TC " & dt.Rows(0)("TC_TERRITORY"))
        End If

    End Sub

    Public Sub callMemoryTest()
        Dim currentProcess As Process = Process.GetCurrentProcess()
        ' Working set and paged memory are shown in kilobytes; GC.GetTotalMemory(True) forces a
        ' full collection first, so the managed figure is taken after unreachable objects are
        ' freed.
        MessageBox.Show("Mem Usage (Working Set): " & currentProcess.WorkingSet64 / 1024 & " K" & vbCrLf & "VM Size (Private Bytes): " & currentProcess.PagedMemorySize64 / 1024 & " K" & vbCrLf & "GC TotalMemory: " & GC.GetTotalMemory(True) & " bytes", "Current Memory Usage")
    End Sub

    ''' <summary>
    ''' Draws every polygon part of a fixed administrative shapefile as an outlined,
    ''' semi-transparent polygon on a new Shapes overlay.
    ''' </summary>
    Public Sub LoadShapfile(ShapeMunicipality As String)

        Application.DoEvents()

        Dim shapefile As New Catfood.Shapefile.Shapefile
        Dim myPolygon As Catfood.Shapefile.ShapePolygon
        Dim lngx As Double
        Dim latY As Double
        Dim num As Integer
        Const MyOverlay As String = "Shapes"
        Dim Myoverlayshape As New GMapOverlay(MyOverlay)
        ' Each call adds another overlay named Shapes, so repeated calls stack copies of the same
        ' polygons.
        DORVANEXMap.Overlays.Add(Myoverlayshape)
        Dim polygonNew As GMapPolygon
        Myoverlayshape.Polygons.Clear() ' Clear

        Dim points As New List(Of GMap.NET.PointLatLng)
        shapefile.Open("U:\DORVANEX_WORK_AREA\Markets2014\Panama\Administrative Areas\PAN_adm\PAN_adm2.shp")
        Dim GID_0Val, GID_1Val, GID_2Val As String
        Dim coloruse As System.Drawing.Color
        Dim brushuse As System.Drawing.Brush
        ' For Each converts every shapefile record to ShapePolygon, so the file must hold polygons
        ' only.
        For Each myPolygon In shapefile ' For each polygon

            GID_0Val = myPolygon.GetMetadata(0)
            GID_1Val = myPolygon.GetMetadata(1)
            GID_2Val = myPolygon.GetMetadata("NAME_2")
            For Each p In myPolygon.Parts

                num = p.Count
                ' If a part runs past its end the message is shown and the polygon is still built
                ' from the points read so far.
                Try

                    For j As Integer = 0 To num - 1
                        lngx = p.ElementAt(j).X
                        latY = p.ElementAt(j).Y

                        points.Add(New GMap.NET.PointLatLng(latY, lngx))
                    Next j
                Catch ex As System.IndexOutOfRangeException
                    MessageBox.Show(ex.Message)

                End Try

                ' Each part becomes its own polygon; a fresh point list is started after adding it
                ' so the next part does not pick up these points.
                polygonNew = New GMapPolygon(points, MyOverlay)
                polygonNew.Tag = GID_0Val ' comentar del original solo agregado para evitar error 

                ' Stroke is black at alpha 100 and fill white at alpha 25 out of 255, so the map
                ' beneath stays visible.
                coloruse = Color.FromArgb(100, Color.Black)
                brushuse = New SolidBrush(Color.FromArgb(25, Color.White))

                With polygonNew
                    .Stroke.Color = coloruse

                    .Stroke.Width = 2
                    .Stroke.EndCap = Drawing2D.LineCap.Round
                    .Stroke.LineJoin = Drawing2D.LineJoin.Round

                    .Fill = brushuse
                End With
                Myoverlayshape.IsVisibile = True
                Myoverlayshape.Polygons.Add(polygonNew)

                ' DoEvents lets the form repaint and take input between parts of a large file.
                Application.DoEvents()
                points = New List(Of GMap.NET.PointLatLng)
            Next p
            points.Clear()

        Next myPolygon
        shapefile.Dispose()
        DORVANEXMap.Refresh()
    End Sub

    ''' <summary>
    ''' Keeps only the digit characters and parses them, so A12b3 gives 123. Text with no digits
    ''' throws FormatException, and a value above the Integer range throws OverflowException when
    ''' the Long is narrowed to the return type.
    ''' </summary>
    Public Function GetNumberFromStringUsingSB(ByVal theString As String) As Integer
        Dim sb As New StringBuilder(theString.Length)

        For Each c As Char In theString
            If Char.IsDigit(c) Then sb.Append(c)
        Next

        Return Long.Parse(sb.ToString())
    End Function

    ''' <summary>
    ''' Checks that the text is a number under the invariant culture (sign, dot decimal point,
    ''' exponent and surrounding spaces allowed, no thousands separators) and returns it trimmed but
    ''' otherwise unchanged, so " 12.5 " becomes 12.5 and 1e3 stays 1e3. Nothing, or text such as
    ''' 1,5, throws FormatException.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        Dim parsed As Double
        If value Is Nothing OrElse Not Double.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, parsed) Then
            Throw New FormatException("Invalid numeric value: " & value)
        End If
        Return value.Trim()
    End Function
End Class
