Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub TS_BTNB_CheckMarketErrors_Click(ByVal sender As System.Object,
    ByVal e As System.EventArgs)


        Dim dtOutlets As New DataTable
        Dim dtGeneric As DataTable

        Dim irow, vi, i1 As Integer
        Dim vNatAcc As String
        Try


            If Model = "JPCST" Then
                dtOutlets = queryDataTable("Select OUTL.*, LK.Code_name as LK_TYPE_STORE From OUTL left join LK on(LK.BASE_CODE=Type_Business_LK and LK.LK_GRP_NAME = 'TYPE_STORE')")
            Else
                dtOutlets = queryDataTable("Select OUTL.* From OUTL")
            End If

            Dim drow As DataRow

            ' FileMode.Create overwrites any earlier run for the same market and date stamp.
            Dim fStream = New System.IO.FileStream(My.Settings.SettingPermissFolder + "Quality_Control_Run " + Market_Name + " " + AssembleDate(Now) + " .CSV", IO.FileMode.Create, IO.FileAccess.Write)
            ' Encoding.Unicode writes UTF-16 with a byte order mark.
            Dim fWrite = New System.IO.StreamWriter(fStream, System.Text.Encoding.Unicode) 'create file

            ' Excel reads a leading "sep=," line as the delimiter hint, so this must stay the
            ' first line written.
            fWrite.WriteLine("sep=,")
            ' The message comes from the column named by Language, falling back to ErrorMessage
            ' when that column is blank. Only rules for product 0 or for a modeled product are
            ' loaded.
            dtGeneric = queryDataTable("select formula,focusField,if(" + Language + " = '',ErrorMessage," + Language + ") as ErrorMessage from " &
                                       IIf(Model = "JPCST", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA") & " where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")

            Dim dtOutletsAll As DataTable

            ' This is the whole outlet table ordered by outl_id, passed to the Japan checks beside
            ' the current outlet.
            dtOutletsAll = queryDataTable("select * from OUTL  order by outl_id")

            For irow = 0 To dtOutlets.Rows.Count - 1
                drow = dtOutlets.Rows(irow)
                If Model = "LAGAS" Then
                    ' A null Type_Of_Operation counts as 6, so such outlets are skipped. Only
                    ' operation types below 5 are checked.
                    If NZ(drow("Type_Of_Operation"), 6) < 5 Then
                        ' LogicChecks_Lat takes a table, so a copy with the same schema is filled
                        ' with just this outlet's rows.
                        Dim dttmp As DataTable = dtOutlets.Clone
                        Dim drow1() As DataRow = dtOutlets.Select("outl_id=" & dtOutlets.Rows(irow).Item("outl_id"))
                        For Each dtRows As DataRow In drow1
                            dttmp.ImportRow(dtRows)

                        Next


                        LogicChecks_Lat(dttmp)


                        ' Error_Index_Lat is the number of errors found by the last check. Each
                        ' row is written as "row, id, column 1| column 2".
                        For vi = 0 To (Error_Index_Lat - 1)
                            fWrite.WriteLine(CStr(irow) & ", " & drow("OUTL_ID") & ", " & Errorlist_Lat(vi, 1) & "| " & Errorlist_Lat(vi, 2))
                        Next
                    End If
                ElseIf Model = "JPCST" Then
                    i1 = CInt(drow.Item("outl_id"))
                    vNatAcc = (drow("Type_Business_LK") > 0)
                    ' Outlets are checked only with P1_Vol above 0, an operation type other than 6
                    ' and a business type other than 2 or 3. "And" evaluates every comparison,
                    ' even when an earlier one is false.
                    If drow.Item("P1_Vol") > 0 And drow.Item("Type_Of_Operation") <> 6 And drow.Item("Type_Business_LK") <> 2 And drow.Item("Type_Business_LK") <> 3 Then
                        LogicChecks_Japan(drow("outl_ID"), dtGeneric, dtOutletsAll)
                        For vi = 0 To (Error_Index_JP - 1)
                            ' Columns are row index, outlet id, store type, outlet id again, then
                            ' the two error list fields.
                            fWrite.WriteLine(CStr(irow) & "," & drow("OUTL_ID") & "," & drow("LK_TYPE_STORE") & "," & drow("OUTL_ID") & "," & Errorlist_JP(vi, 1) & "," & Errorlist_JP(vi, 2))
                        Next
                    End If
                End If
            Next
            fWrite.Close()
            MsgBox("Error cheched has finished.")
        Catch ex As Exception


            ' irow and i1 show where the run stopped. i1 is only set on the JPCST path.
            MsgBox(ex.Message & vbCrLf & irow & " - " & i1)
        End Try


    End Sub

    Private Sub TS_BTN_CheckFotos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dt As New DataTable
        Dim drow As DataRow
        ' FileMode.Create replaces the previous report for this market.
        Dim fStream = New System.IO.FileStream(My.Settings.SettingPermissFolder + "Missing Photos " + Market_Name + ".txt", IO.FileMode.Create, IO.FileAccess.Write)

        Dim l As New System.IO.StreamWriter(fStream, System.Text.Encoding.UTF8) 'create file
        dt = queryDataTable("Select OUTL.*,LK1.Spanish as TipoOper, LK.Spanish as JefeZona from (OUTL left join LK on LK.BASE_CODE=OUTL.JEFE_ZONA_ID and LK.LK_GRP_NAME like 'JEFE_ZONA') " +
                         " left join LK as LK1 on LK1.BASE_CODE=OUTL.TYPE_OF_OPERATION and LK1.LK_GRP_NAME like 'TYPE_OF_OPERATION' " _
                         + " order by OUTL_ID")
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
                ' NZ writes 0 in place of a null field.
                sLine = sLine & "|" & NZ(drow("p1_offr_ans"), 0)
                sLine = sLine & "|" & NZ(drow.Item("P1_VOL"), 0)
                sLine = sLine & "|" & NZ(drow.Item("JefeZona"), 0)
                sLine = sLine & "|" & NZ(drow.Item("Address"), 0)
                sLine = sLine & "|" & NZ(drow("Municipio").ToString(), 0)
                sLine = sLine & "|" & NZ(drow.Item("TipoOper"), 0)
                ' Web photos are checked only when Photos_Dir starts with "HTTP" and no local
                ' folder is set. Otherwise the local folder is used.
                If Photos_Dir.Substring(0, 4).ToUpper = "HTTP" And My.Settings.LOCAL_PHOTOS_DIR = "" Then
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
                    ' Carriage returns and line feeds are removed so each outlet stays on one line
                    ' of the report.
                    sLine = sLine + "|" + drow.Item("COMMENTS").ToString.Replace(vbCr, "").Replace(vbLf, "")
                    l.WriteLine(sLine)
                Else
                    ' This overwrites Photos_Dir itself, so later rows and any later code use the
                    ' local folder.
                    Photos_Dir = My.Settings.LOCAL_PHOTOS_DIR
                    ' The front photo counts as present if any of A, B or C exists. The web path
                    ' checks only A.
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
        l.Close()

        MsgBox("END! please chek the file: C:\Missing Photos.txt")
    End Sub

    Private Sub TS_BTN_ExitPGM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' When switching markets, the exit time and user preferences are saved with no prompt. Map
        ' position, language and colour are not saved, and FrmStart stays open.
        If swtiching_markets Then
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
                My.Settings.Last_Lat = DORVANEXMap.Position.Lat
                My.Settings.Last_Lon = DORVANEXMap.Position.Lng
                My.Settings.Last_Session_Zoom = DORVANEXMap.Zoom
                My.Settings.Last_Session_Maptype = cboMapType.SelectedIndex
                ' The label's display text is mapped to the stored language name. Any other text
                ' is saved as English.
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
                ' If no colour button is checked, the stored colour stays unchanged.
                If TS_btn_Black.Checked Then
                    My.Settings.DORVANEX_APP_COLOR = 1
                ElseIf TS_btn_Blue.Checked Then
                    My.Settings.DORVANEX_APP_COLOR = 2
                ElseIf TS_btn_Silver.Checked Then
                    My.Settings.DORVANEX_APP_COLOR = 3
                End If
                ' Save is needed for the values above to persist to the next session.
                My.Settings.Save()

                Dim objuser = New ctlUsers
                objuser.savePreferencies(ApplicationUserID)
                FrmStart.Close()
            Else
                ' Answering No leaves the application open with nothing saved.
                Return
            End If
        End If

    End Sub

    Private Sub PgDiagramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PgDiagramToolStripMenuItem.Click
        Dim frm As New frm_DiagramprintLATIN
        frm.Show(Me)
    End Sub

    Private Sub RO_Colombia_Click(sender As Object, e As EventArgs) Handles OnePagerColombiaToolStripMenuItem.Click
        ' The combo text is expected as "id/...". Val reads only the leading digits, so text
        ' without a number gives 0.
        Dim IdOutlet() = cboOutlets.Text.Split("/")
        Dim ID As Integer = Val(IdOutlet(0))
        Dim Frm As New frmOnePAGERColombia
        Frm.iniID(ID)
        Frm.Show()
    End Sub

    Private Sub OnePagerPrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnePagerPrintToolStripMenuItem.Click
        ' For any other model the menu item does nothing.
        If Model = "LAGAS" Then
            Dim IdOutlet() = cboOutlets.Text.Split("/")
            Dim ID As Integer = Val(IdOutlet(0))
            Dim Frm_1Pager_Print_ As New frmOnePAGERPrint1
            Frm_1Pager_Print_.IniID(ID)
            Frm_1Pager_Print_.Show()
        End If
    End Sub

    Private Sub RO_DORTAVEX_Click(sender As Object, e As EventArgs)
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


    Private Sub RO_Paraguay_Click(sender As Object, e As EventArgs)
        ' Only LAGAS and NAGAS open this report.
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

    Private Sub PhotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhotoToolStripMenuItem.Click
        Dim frm As New MyPhotos1
        ' The photo form uses Outlet_Clicked, not the combo box selection.
        frm.iniID(Outlet_Clicked, DORVANEXMap)
        frm.Show(Me)
    End Sub

    Private Sub ImageOverlayStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim Frm As New frmPICTURElayers
        Frm.ini_(DORVANEXMap)
        Frm.Show()
    End Sub

    Private Sub TotalMarketToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TotalMarketToolStripMenuItem1.Click
        ' The map is fitted to every row of BOUNDARY, meaning the whole market.
        CenterAreaInMap("Select * from BOUNDARY", DORVANEXMap)
    End Sub


End Class
