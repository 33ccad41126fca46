Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Collections.Generic

Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' A right-click passes the node under the pointer to MCTV_DORVANEX_RightClick_Handle, which
    ''' picks the context menu by node level and sets the active tactic or outlet. A left-click on a
    ''' level-4 node (a tactic, in the level scheme that handler uses) only records it as
    ''' Tactic_Folder_Node. A right-click on empty space passes Nothing, and the error raised by
    ''' reading its Level comes back to this Catch as a message box.
    ''' </summary>
    Private Sub MultiColumnTreeView1_MouseDown(sender As Object, e As MouseEventArgs) Handles MultiColumnTreeView1.MouseDown
        Try
            Dim node = MultiColumnTreeView1.GetNodeAtPoint(New Point(e.X, e.Y))
            If e.Button = MouseButtons.Right Then
                MCTV_DORVANEX_RightClick_Handle(node)
            Else

                If e.Button = MouseButtons.Left Then
                    If node IsNot Nothing AndAlso node.Level = 4 Then
                        Tactic_Folder_Node = node
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Centres the map on the stored position of the active outlet (Local_Estacion) in the active
    ''' tactic. Rows(0) throws if no row matches, and this handler has no Try. NZ turns a null
    ''' coordinate into 0.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles TSM_CENTER_MAP.Click
        Dim DatesTable As New DataTable
        Dim rstDates As DataTable = BD.QueryView("SELECT LONX_NUM, LATY_NUM from OUTL_TAC where OUTL_ID= " & Local_Estacion & " And Tactic_ID=" & Local_Active_TACTIC_ID & ";")
        Dim DataR1 As DataRow
        DataR1 = rstDates.Rows(0)

        ' PointLatLng takes latitude first, so LATY_NUM goes first and LONX_NUM second.
        _myBCGmap.Position = New GMap.NET.PointLatLng(NZ((DataR1("LATY_NUM")), 0), NZ((DataR1("LONX_NUM")), 0))
    End Sub
    ''' <summary>
    ''' Shows the active tactic's description on the main form and draws its markers. It then
    ''' centres the map on the first outlet row the database returns for that tactic. If the tactic
    ''' has no outlets, Rows(0) throws after the markers are drawn, and the Catch shows the message.
    ''' </summary>
    Private Sub Visualizar_Tactica_Click(sender As Object, e As EventArgs) Handles Visualizar_Tactica.Click

        Try
            _mymainForm.TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC.TACTIC_DESC From(TACTIC) Where TACTIC.TACTIC_ID=" & Local_Active_TACTIC_ID.ToString).Rows(0).Item(0).ToString
            _mymainForm.TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC.TACTIC_DESC From(TACTIC) Where TACTIC.TACTIC_ID=" & Local_Active_TACTIC_ID.ToString).Rows(0).Item(0).ToString
            ' Processes pending window messages so the new description is painted before the
            ' marker load starts.
            Application.DoEvents()

            Visualize_Markers(Active_Product, _tbAutoComplete, _combEds, _imagelist, "", Local_Active_TACTIC_ID)
            Dim DatesTable As New DataTable
            DatesTable = BD.QueryView("SELECT LONX_NUM, LATY_NUM from OUTL_TAC where  Tactic_ID=" & Local_Active_TACTIC_ID & " limit 1;")
            Dim DataR1 As DataRow
            DataR1 = DatesTable.Rows(0)
            _myBCGmap.Position = New GMap.NET.PointLatLng(NZ((DataR1("LATY_NUM")), 0), NZ((DataR1("LONX_NUM")), 0))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' SETTINGS.RUNNNG_TACTIC acts as a shared lock. A value above 0 refuses with a message and
    ''' returns False. Null or 0 counts as free, so the flag is set to 1 and True is returned. This
    ''' method only sets the flag and never clears it. Rows(0) assumes SETTINGS holds at least one
    ''' row.
    ''' </summary>
    Public Function VerifyRunningTactic() As Boolean
        If NZ(BD.QueryView("select RUNNNG_TACTIC from SETTINGS").Rows(0)(0), 0) > 0 Then
            MsgBox("Either another user may be running a tactic on this market, or you were running a tactic and ended abruptly." & vbNewLine &
                    " Please wait a couple of minutes untill that process finishes and try again, or " & vbNewLine &
                    "you may Unlock the system by pressing on the Lock button." & vbNewLine &
                    "Thanks for your patience...")
            Return False
        Else
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=1")
            Return True
        End If
    End Function
    ''' <summary>
    ''' Opens a modal dialog for the tactic last chosen by right-click, passing its ID and name.
    ''' </summary>
    Private Sub DistanceOverrideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmDistanceOverride.Click
        Dim f As New tacticCROverride
        f.Ini_(Local_Active_TACTIC_ID, Tactic_Name_Exe)
        f.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens a modeless window. INI receives the map and main form before Ini_ receives the tactic
    ''' ID and name.
    ''' </summary>
    Private Sub MarketAnalisysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketAnalisysToolStripMenuItem.Click
        Dim F1 As New TreeViewCSTtactic
        F1.INI(_myBCGmap, _mymainForm)
        F1.Ini_(Local_Active_TACTIC_ID, Tactic_Name_Exe)
        F1.Show()
    End Sub

    ''' <summary>
    ''' Deletes the active tactic's CR rows, but only when the ID is positive. "Done" is shown even
    ''' when the ID is 0 and nothing was deleted.
    ''' </summary>
    Private Sub DistanceFlushToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmDistanceFlush.Click

        If Local_Active_TACTIC_ID > 0 Then BD.QueryDelete("delete from CR where tactic_id=" & Local_Active_TACTIC_ID)
        MsgBox("Done")
    End Sub

    ''' <summary>
    ''' Picks the editor form from the model string, and each editor is marked as a tactic before it
    ''' is initialised. For the gas models Version1 decides the form: 11 or above gives
    ''' frmGasLatNew2planner, and 10 gives frmGasLat. Any other model only shows a message.
    ''' </summary>
    Private Sub TSM_EDIT_TAC_Click(sender As Object, e As EventArgs) Handles TSM_EDIT_TAC.Click

        If Model = "JPCST" Then
            Dim F1 As New frmRO_JP_Planner
            F1.set_is_a_Tactic(Local_Active_TACTIC_ID)
            F1.INI(_myBCGmap, _mymainForm)
            F1.iniID(Local_Estacion)
            F1.Show()
        ElseIf Utilities.Model = "CLSUPER" Then
            MsgBox("not yet")
        ElseIf Utilities.Model = "HOCST" Then
            MsgBox("not yet")
        ElseIf Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
            If Version1 >= 11 Then
                Dim form1 As New frmGasLatNew2planner
                form1.set_is_a_Tactic(Local_Active_TACTIC_ID)
                form1.iniID(Local_Estacion, _myBCGmap)
                form1.Show()

            Else
                Dim form1 As New frmGasLat
                form1.set_is_a_Tactic(Local_Active_TACTIC_ID)
                form1.iniID(Local_Estacion, _myBCGmap)
                form1.Show()
            End If
        Else
            MsgBox("No form for study:" & Country_name)
        End If
    End Sub

    ''' <summary>
    ''' The tree is reloaded after the modal dialog closes, so a changed folder shows at once. The
    ''' reload also resets the order to TACTIC_DATE.
    ''' </summary>
    Private Sub ChangeFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeFolderToolStripMenuItem.Click
        Dim f As New frmTacticChangeFolder
        f.ini_(Tactic_Name_Exe, Local_Active_TACTIC_ID)
        f.ShowDialog()
        Load_TREE("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Rename asks for confirmation and then a name. It rejects an empty answer, which is also what
    ''' InputBox returns on Cancel. It also rejects any name already used by a tactic, including the
    ''' current one. Answering No still disposes the table and reloads the tree, while the early
    ''' Returns skip the reload.
    ''' </summary>
    Private Sub CambiarNombreToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CambiarNombreToolStripMenuItem1.Click
        Dim sqlstring As String
        Dim rstautofield As New DataTable
        If MessageBox.Show(Me, "Are you sure you want to Rename this Tactic?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim x As String = InputBox("Enter new name", "Copying tactic file", Tactic_Name_Exe)
            If x = "" Then
                MsgBox("Invalid file name")
                Return
            End If
            ' Escapes the name for a double-quoted SQL literal: each backslash is doubled and each
            ' quote becomes two quotes, so a"b becomes a""b.
            Dim sqlName As String = x.Replace("\", "\\").Replace("""", """""")
            Try
                rstautofield = BD.queryDataTable("Select * From TACTIC Where TACTIC_DESC=" & Chr(34) & sqlName & Chr(34) & ";")
                If rstautofield.Rows.Count > 0 Then
                    MsgBox("Chosen File Name already exist. Please choose a different name")
                    Return
                End If
                sqlstring = "Update TACTIC " & "SET TACTIC_DESC=" & Chr(34) & sqlName & Chr(34) & " WHERE TACTIC_ID=" & Local_Active_TACTIC_ID & ";"
                BD.QueryUpdate(sqlstring)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Call rstautofield.Dispose()
        Load_TREE("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Copies the active tactic under a new name. This creates a TACTIC row with a new ID, copies
    ''' the folder levels and every OUTL_TAC row, and can copy the D rows too. An empty name or
    ''' Cancel does nothing, and any failure after the duplicate check shows the full exception.
    ''' </summary>
    Private Sub CopiarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CopiarToolStripMenuItem1.Click
        Dim sqlstring As String
        Dim rstautofield As New DataTable
        Dim rstautonum As New DataTable
        Dim rst As DataTable
        sqlstring = ""
        Dim x As String = InputBox("Enter new name", "Copying tactic file", Tactic_Name_Exe)
        If x <> "" Then
            Dim sqlName As String = x.Replace("\", "\\").Replace("""", """""")
            Try
                rstautofield = BD.queryDataTable("Select * From TACTIC Where TACTIC_DESC=" & Chr(34) & sqlName & Chr(34) & ";")
                If rstautofield.Rows.Count > 0 Then
                    MsgBox("Chosen File Name Already exist. Please choose a different name")
                    Return
                End If
                ' The new ID is the highest positive TACTIC_ID plus 1. If the highest is 41, the
                ' copy gets 42, and NZ turns an empty table's null into 0, which gives 1.
                rstautonum = BD.queryDataTable("SELECT Max(TACTIC_ID) AS MaxOfOUTL_ID FROM TACTIC WHERE TACTIC_ID>0;")
                BD.QueryInsert("Insert into TACTIC (UserID,TACTIC_ID, TACTIC_DESC) Values (" & ApplicationUserID & "," & NZ(rstautonum.Rows(0)(0), 0) + 1 & ", " & Chr(34) & sqlName & Chr(34) & ")")
                ' A self-join update copies level1 and level2 from the source, so the copy sits in
                ' the same folder of the tree.
                BD.QueryUpdate("update TACTIC, TACTIC as t2 set TACTIC.level1= t2.level1, TACTIC.level2=t2.level2 where TACTIC.tactic_id=" & NZ(rstautonum.Rows(0)(0), 0) + 1 & " and t2.tactic_id=" & Local_Active_TACTIC_ID)
                ' "limit 0" returns only the column schema. The statement is built from it, so
                ' every OUTL_TAC column except ID is copied.
                rst = BD.QueryView("Select * from OUTL_TAC limit 0;")
                sqlstring = "Insert Into " & "OUTL_TAC" & " ( "
                For Each fld As DataColumn In rst.Columns
                    If fld.ColumnName <> "ID" Then
                        sqlstring += "`" & fld.ColumnName & "`" & ","
                    End If
                Next fld
                ' Removes the trailing comma after the last column name.
                sqlstring = Strings.Left(sqlstring, Len(sqlstring) - 1)
                sqlstring = sqlstring & " ) " & "Select "
                ' The SELECT list follows the same column order as the insert list. TACTIC_ID is
                ' replaced by the new ID as a literal, and ID is skipped so the table assigns
                ' fresh values.
                For Each fld As DataColumn In rst.Columns
                    If fld.ColumnName = "TACTIC_ID" Then
                        sqlstring = sqlstring & rstautonum.Rows(0)(0) + 1 & ","
                    ElseIf fld.ColumnName = "ID" Then
                    Else
                        sqlstring += "`" & fld.ColumnName & "`" & ","
                    End If
                Next fld
                sqlstring = Strings.Left(sqlstring, Len(sqlstring) - 1)
                sqlstring = sqlstring & " From OUTL_TAC Where TACTIC_ID=" & Local_Active_TACTIC_ID & ";"
                BD.QueryInsert(sqlstring)

                Dim Demand_Growth_Records As Integer

                ' Counts the source's D rows so the user is asked about demand growth only when
                ' there is some.
                Demand_Growth_Records = BD.QueryView("Select count(DMD_ID) From D Where Tactic_ID= " & Local_Active_TACTIC_ID & ";").Rows(0)(0)

                If Demand_Growth_Records > 0 Then
                    If MessageBox.Show(Me, "This tactica has demand growth. Do you want to copy the demand Growth as well? ", "Copy demand growth...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Dim DmdLine As String = ""

                        Dim New_TACTIC_ID As Integer = NZ(rstautonum.Rows(0)(0), 0) + 1
                        Try
                            Dim rst_Dmg_source As DataTable
                            rst_Dmg_source = BD.queryDataTable("Select * From D Where TACTIC_ID=" & Local_Active_TACTIC_ID & ";")
                            If rst_Dmg_source.Rows.Count > 0 Then
                                ' DMD_ID numbering for the copy starts at 100, because the counter
                                ' begins at 99 and rises before each row. Three source rows become
                                ' 100, 101 and 102, and the source DMD_IDs are not kept.
                                Dim DMD_COUNTER As Integer = 99
                                DmdLine = "Insert into D (TACTIC_ID, DMD_ID, AUTO_CNT, POPULATION_CNT, MED_HH_INC_AMT, HSEHLD_CNT, GAS_DEMAND, CST_DEMAND) VALUES "
                                For index = 0 To rst_Dmg_source.Rows.Count - 1
                                    DMD_COUNTER += 1
                                    ' Only CST_DEMAND goes through NZ. The other values are placed
                                    ' into the text as they are.
                                    DmdLine += "(" & New_TACTIC_ID & ", " & DMD_COUNTER & ", " & rst_Dmg_source.Rows(index)("AUTO_CNT") & ", " & rst_Dmg_source.Rows(index)("POPULATION_CNT") & ", " & rst_Dmg_source.Rows(index)("MED_HH_INC_AMT") & ", " & rst_Dmg_source.Rows(index)("HSEHLD_CNT") & ", " & rst_Dmg_source.Rows(index)("GAS_DEMAND") & ", " & NZ(rst_Dmg_source.Rows(index)("CST_DEMAND"), 0) & "), "
                                Next
                            End If
                            ' Removes the final ", " (two characters) and ends the multi-row
                            ' insert with a semicolon.
                            DmdLine = Strings.Left(DmdLine, Len(DmdLine) - 2)
                            DmdLine = DmdLine & ";"
                            BD.QueryInsert(DmdLine)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                End If

                Load_TREE("TACTIC_DATE")
                MsgBox("Tactic successfully copied...")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Call rstautofield.Dispose()
        Call rstautonum.Dispose()
    End Sub

    ''' <summary>
    ''' Child rows in OUTL_TAC, VVSR_TAC, D and CR are deleted before the TACTIC row itself. The
    ''' node then comes out of the tree directly instead of through a full reload.
    ''' </summary>
    Private Sub EliminarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EliminarToolStripMenuItem1.Click
        Dim rst As New DataTable
        If MessageBox.Show(Me, "Are you sure you want to delete this Tactic?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                BD.QueryDelete("Delete From OUTL_TAC Where TACTIC_ID=" & Local_Active_TACTIC_ID)
                BD.QueryDelete("Delete From VVSR_TAC Where TACTIC_ID=" & Local_Active_TACTIC_ID)
                BD.QueryDelete("Delete From D Where TACTIC_ID=" & Local_Active_TACTIC_ID)
                BD.QueryDelete("Delete From CR Where TACTIC_ID=" & Local_Active_TACTIC_ID)
                BD.QueryDelete("Delete From TACTIC Where TACTIC_ID=" & Local_Active_TACTIC_ID)
                ' Nodetodelete is the tactic node stored by the right-click handler. It is removed
                ' from the child list of the selected node's parent.
                Me.MultiColumnTreeView1.SelectedNode.Parent.Nodes.Remove(Nodetodelete)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Pastes the outlet stored by TSM_COPY_OUTL (OUTL_source from TAC_ID_SOURCE) into the active
    ''' tactic. The paste stops if the source row is gone or the target already holds those exact
    ''' coordinates. On a clashing ID, a type-2 outlet at or above the model's threshold is
    ''' renumbered to the target's highest OUTL_ID plus 1. The threshold is 90000 for JPCST and
    ''' 10000 otherwise. A lower ID, or an outlet of any other type, is refused.
    ''' </summary>
    Private Sub Paste_TSM_Click(sender As Object, e As EventArgs) Handles Paste_TSM.Click

        Dim rst As DataTable
        Dim rstAutoNum3 As New DataTable

        Dim OUTL_Id_Translated As Integer = CInt(Me.OUTL_source)

        rst = BD.queryDataTable("Select TACTIC_ID, outl_id, laty_num, lonx_num, Tac_Type From OUTL_TAC Where OUTL_ID=" & OUTL_source & " And TACTIC_ID=" & TAC_ID_SOURCE)
        If rst.Rows.Count = 0 Then Return
        ' The coordinates are compared for exact equality within the target tactic only.
        Dim rstcount As DataTable = BD.queryDataTable("Select count(*) From OUTL_TAC Where laty_num=" & rst.Rows(0)("laty_num") & " and lonx_num =" & rst.Rows(0)("lonx_num") & " And TACTIC_ID=" & Local_Active_TACTIC_ID)

        If rstcount.Rows(0)(0) > 0 Then
            MsgBox("Error: You are trying to add an outlet with duplicate coordinates...Outlet " & OUTL_source & " was not pasted.")
            Return
        End If

        ' This is always true here, because an empty result already returned above.
        If rst.Rows.Count > 0 Then
            If rst.Rows(0)("Tac_Type") = 2 Then                                                             'If Tac_Type =2 it is not a STORE but an Anchoring tenant...
                Dim rstAutoNumOutl_Id1 As DataTable

                rstAutoNumOutl_Id1 = BD.queryDataTable("SELECT OUTL_ID FROM OUTL_TAC Where outl_id=" & OUTL_Id_Translated & " and TACTIC_ID=" & Local_Active_TACTIC_ID)

                If Model = "LAGAS" Or Model = "NAGAS" Then
                    If rstAutoNumOutl_Id1.Rows.Count > 0 Then
                        If OUTL_Id_Translated >= 10000 Then
                            rstAutoNum3 = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Local_Active_TACTIC_ID)
                            OUTL_Id_Translated = rstAutoNum3.Rows(0)("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Return
                        End If
                    Else

                    End If
                ElseIf Model = "JPCST" Then
                    If rstAutoNumOutl_Id1.Rows.Count > 0 Then
                        ' For example, JPCST outlet 90005 clashing in a target whose highest ID is
                        ' 90012 is pasted as 90013, while 500 is refused.
                        If OUTL_Id_Translated >= 90000 Then
                            rstAutoNum3 = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Local_Active_TACTIC_ID)
                            OUTL_Id_Translated = rstAutoNum3.Rows(0)("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Return
                        End If
                    Else

                    End If
                Else
                    If rstAutoNumOutl_Id1.Rows.Count > 0 Then
                        If OUTL_Id_Translated >= 10000 Then
                            rstAutoNum3 = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Local_Active_TACTIC_ID)
                            OUTL_Id_Translated = rstAutoNum3.Rows(0)("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Return
                        End If
                    Else

                    End If
                End If
            Else

                Dim rstAutoNumOutl_Id3 As DataTable

                rstAutoNumOutl_Id3 = BD.queryDataTable("SELECT OUTL_ID FROM OUTL_TAC Where outl_id=" & OUTL_Id_Translated & " and TACTIC_ID=" & Local_Active_TACTIC_ID)
                If rstAutoNumOutl_Id3.Rows.Count > 0 Then
                    MsgBox("Store cannot be added since it already exist in Tactic...")
                    Return
                End If
            End If
        Else
        End If
        Try
            Dim rs As DataTable
            ' The column list comes from the schema, so every column except ID is copied. Each
            ' entry has the form " NAME," and the names are uppercased, which lets the Replace
            ' calls below find them.
            rs = BD.QueryView("select * from OUTL_TAC limit 0")
            Dim fields As String = ""
            For Each c As DataColumn In rs.Columns
                If c.ColumnName <> "ID" Then fields += " " + c.ColumnName + ","
            Next
            fields = fields.Substring(0, fields.Length - 1).ToUpper
            ' In the SELECT list, " TACTIC_ID," becomes the target ID and " OUTL_ID," becomes the
            ' translated ID, both as literals. The insert list keeps the real column names.
            BD.QueryInsert("Insert Into OUTL_TAC  (" + fields + ") " + " Select " + fields.Replace(" TACTIC_ID,", Local_Active_TACTIC_ID & ",").Replace(" OUTL_ID,", OUTL_Id_Translated & ",") + "  From OUTL_TAC where TACTIC_ID=" & TAC_ID_SOURCE & " And OUTL_ID=" & OUTL_source & ";")

            ' The target tactic's outlets have changed, so its CR rows are deleted, as
            ' DistanceFlush does.
            If Local_Active_TACTIC_ID > 0 Then BD.QueryDelete("delete from CR where tactic_id=" & Local_Active_TACTIC_ID)
            ' Clearing the stored source and flag hides Paste the next time a tactic is
            ' right-clicked.
            OUTL_source = 0
            StoreCopiedtoClipboard = False
            MsgBox("STORE was added")
        Catch ex As Exception
            MsgBox("error encountered. No able to insert OUTL: " & ex.ToString)
            Return
        End Try
        Load_TREE("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Local_Estacion and Local_Active_TACTIC_ID were set when an outlet node was right-clicked.
    ''' Setting the flag makes the handler show Paste in TACTIC_MENU.
    ''' </summary>
    Private Sub TSM_COPY_OUTL_Click(sender As Object, e As EventArgs) Handles TSM_COPY_OUTL.Click
        Me.OUTL_source = Local_Estacion
        Me.TAC_ID_SOURCE = Local_Active_TACTIC_ID
        Me.StoreCopiedtoClipboard = True
    End Sub

    ''' <summary>
    ''' Opens the review window for the active tactic on the shared map, and any error is shown as a
    ''' message.
    ''' </summary>
    Private Sub TacticReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TacticReviewToolStripMenuItem.Click
        Try
            Dim T As New MARKET_REVIEW
            T.ini_(0, _myBCGmap, Local_Active_TACTIC_ID)
            T.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
