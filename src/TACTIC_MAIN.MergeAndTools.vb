' Handles the menu and toolbar commands of the main tactic window. Most handlers open a child form
' and give it the shared map (_myBCGmap), the image list and the active tactic id
' (Local_Active_TACTIC_ID) or the selected node's Tag, then call Show. Others write a tactic
' setting to the database with a single update statement. The merge and trade-area commands first
' reset shared selection state and then walk the tree's root children with a collector helper.
' Search and filter helpers highlight matching tree nodes in orange and expand their ancestors.
Imports ZALLALIA.BD
Imports ZALLALIA.Utilities
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

Partial Public Class TACTIC_MAIN
    Inherits MetroForm

    ''' <summary>
    ''' Asks for a percentage and checks that it is numeric. It then collects the checked tactics by
    ''' walking the tree and passes the entered text to RunManyTradeAreaDefinition.
    ''' </summary>
    Private Sub TradeAreaDefinitionSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TradeAreaDefinitionSelectedToolStripMenuItem.Click
        Try
            messageError = ""
            Dim SubID As String = InputBox("Select the percent %", "", "")
            If Not IsNumeric(SubID) Then
                MsgBox("please fill with a number")
                Exit Sub
            End If
            ' IsNumeric above guarantees that the string converts for this comparison. A value of
            ' zero or below ends the handler without a message.
            If SubID > 0 Then
                ' Resets the count and the opening " (" of the where-fragment before the walk, so
                ' results from an earlier run are not reused.
                countSelectedTactics = 0
                gTacticCheckNodeWhere = " ("
                ' Only the children of each root are handed to the collector; the root nodes
                ' themselves are not passed.
                For Each Node As TreeNodeAdv In MultiColumnTreeView1.Nodes
                    GetSelectedNodesTactic(Node.Nodes)
                Next
                RunManyTradeAreaDefinition(SubID)

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub NewQuadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewQuadToolStripMenuItem.Click
        Try
            With New Frm_Smart_Quad2
                ' The shared AREA_ID is zeroed first, and that value then goes to Quadini.
                AREA_ID = 0
                .Quadini(2, AREA_ID, 0)
                ' The map and the tactic are set on the form before Show, so the form opens with
                ' both already in place.
                .iniMap(_myBCGmap)
                .iniTACTIC(Local_Active_TACTIC_ID)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub QuadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadToolStripMenuItem.Click
        Try
            With New frmQuad1
                .INI(_myBCGmap)
                .set_is_a_Tactic(Local_Active_TACTIC_ID)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub SetAsDefaultViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetAsDefaultViewToolStripMenuItem.Click
        ' The update has no WHERE clause, so every SETTINGS row gets the active tactic id as
        ' MAIN_TACTIC_ID.
        BD.QueryUpdate("Update SETTINGS set MAIN_TACTIC_ID=" & Local_Active_TACTIC_ID)
    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles TS_NEW_TAC_SYNC_REPORT.Click ' TACTIC SYNC REPORT BINDED ON DATAGRID
        ' The selected node's Tag is used as the tactic id, so a missing node or an empty Tag is
        ' rejected before the level check.
        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        ElseIf MultiColumnTreeView1.SelectedNode.Level <> 1 And MultiColumnTreeView1.SelectedNode.Level <> 4 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        End If

        Try
            With New frm_TacticReportSyncGapAnalysis
                ._TACTIC_ID = MultiColumnTreeView1.SelectedNode.Tag
                ._ImageList = _imagelist
                ._MyMap = _myBCGmap
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub BenchmarkGraphToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        Try
            ' A Local_Estacion of 0 is treated as no node selected, and the graph is not opened.
            If Local_Estacion = 0 Then
                MsgBox("You need to select a OUTL node firts")
                Exit Sub
            End If
            With New frmGraphTacticResults
                .ini_(Local_Estacion, Local_Active_TACTIC_ID)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ChangeRoutingMethodToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeRoutingMethodToolStripMenuItem.Click
        ' ShowDialog blocks until the form closes. An empty _Result is then taken as no choice,
        ' and nothing is written.
        Dim f As New frmRouteMethod
        f.ShowDialog()
        Dim mSQL As String
        If f._Result = "" Then
            Exit Sub
        End If
        Try
            ' The result is quoted with Chr(34). For example, a result of A on tactic 12 gives:
            ' Update TACTIC SET ROUTING_METHOD="A" WHERE TACTIC_ID=12;
            mSQL = "Update TACTIC SET ROUTING_METHOD=" & Chr(34) & f._Result & Chr(34) _
                & " WHERE TACTIC_ID=" & Local_Active_TACTIC_ID & ";"
            QueryUpdate(mSQL)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ChangeTacticVolumeLimitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeTacticVolumeLimitToolStripMenuItem.Click
        ' The second InputBox argument is the dialog title, and "100" is shown as the default
        ' answer.
        Dim inputTxt As String = InputBox("Enter new tactic volume limit", "Outlets/Stores affected by volumes below this THRESHOLD will not showN on the tactic report.", "100")
        Dim mSQL As String
        If Not IsNumeric(inputTxt) Then
            MsgBox("Limit should an integer. Change was not performed...")
            Exit Sub
        End If
        Try
            ' Any text that IsNumeric accepts is written quoted, for example VOLUME_LIMIT="100"
            ' for the default.
            mSQL = "Update TACTIC SET VOLUME_LIMIT=" & Chr(34) & inputTxt & Chr(34) _
                & " WHERE TACTIC_ID=" & Local_Active_TACTIC_ID & ";"
            QueryUpdate(mSQL)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub MigrateSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MigrateSelectedToolStripMenuItem.Click
        Dim F As New frmMigrate
        F.ShowDialog()
        ' Reloads the tree after the migrate dialog closes, so any changes it made appear.
        Load_TREE("TACTIC_DATE")
    End Sub
    Private Sub TS_BTN_NP_CLASS_Click(sender As Object, e As EventArgs) Handles TS_BTN_NP_CLASS.Click
        With New NP_Classification
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Builds an empty table with four typed columns. The merge handler uses it as the target that
    ''' the collector fills with one row per checked outlet.
    ''' </summary>
    Function GetTable() As DataTable
        Dim table As New DataTable()
        table.Columns.Add("OUTL_ID", GetType(Integer))
        table.Columns.Add("TACTIC_ID", GetType(Integer))
        table.Columns.Add("LATY_NUM", GetType(Double))
        table.Columns.Add("LONX_NUM", GetType(Double))
        Return table
    End Function
    ''' <summary>
    ''' Copies each checked outlet's OUTL_TAC row from its source tactic into the tactic chosen in
    ''' Save_Merged_Tacs_Frm. Outlets already present in that tactic are skipped.
    ''' </summary>
    Private Sub MergeSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MergeSelectedToolStripMenuItem.Click
        ' A fresh table is used on each merge, so outlets checked for an earlier merge are not
        ' carried over.
        CheckedNodest_dt = GetTable()
        messageError = ""
        If MessageBox.Show(Me, "Do you want to merge these tactics?  ", "Merging...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then

            countSelectedTactics = 0
            gTacticCheckNodeWhere = " ("
            For Each Node As TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesOutletMergeTac(Node.Nodes)
            Next
            ' Stops before the save dialog opens if the walk found no checked outlet.
            If CheckedNodest_dt.Rows.Count < 1 Then
                MsgBox("Please select at least 1 outlet or Store")
                Exit Sub
            End If
            Dim dt As New DataTable
            With New Save_Merged_Tacs_Frm
                .ShowDialog(Me)
                ' After the dialog closes, the handler reads NB_Cancel_Early, Tactic_File_Name and
                ' New_Tactic_id from shared state.
                If NB_Cancel_Early = True Then
                    Exit Sub
                End If
                Dim New_Tactic_Data As New DataTable
                ' An empty Tactic_File_Name skips the copy, but New_Tactic_id is still cleared
                ' below.
                If Not Tactic_File_Name = "" Then
                    ' dt holds the destination tactic's current rows and is used for the duplicate
                    ' check.
                    dt = queryDataTable("Select * From OUTL_TAC Where TACTIC_ID=" & New_Tactic_id)

                    Try
                        For i = 0 To CheckedNodest_dt.Rows.Count - 1
                            Dim SelectedRow As DataRow() = dt.Select("OUTL_ID = " & CheckedNodest_dt.Rows(i).Item("Outl_ID").ToString)
                            ' InvariantCulture keeps "." as the decimal separator in the filter,
                            ' so 40.5 is never written as 40,5.
                            Dim SelectedLatlon As DataRow() = dt.Select("LATY_NUM = " & Convert.ToString(CheckedNodest_dt.Rows(i).Item("LATY_NUM"), Globalization.CultureInfo.InvariantCulture) & " And LONX_NUM = " & Convert.ToString(CheckedNodest_dt.Rows(i).Item("LONX_NUM"), Globalization.CultureInfo.InvariantCulture))
                            New_Tactic_Data = queryDataTable("Select * From OUTL_TAC Where OUTL_ID = " & CheckedNodest_dt.Rows(i).Item("Outl_ID").ToString & " And Tactic_ID=" & CheckedNodest_dt.Rows(i).Item("TACTIC_ID").ToString)

                            ' A duplicate OUTL_ID only produces a message; the loop moves on to
                            ' the next outlet.
                            If SelectedRow.Count > 0 Then
                                MsgBox("Outlet " & CheckedNodest_dt.Rows(i).Item("Outl_ID").ToString & " is already in the destinationa tactic.  It will not be merged.")
                            Else
                                Dim sql_insert_tac As String = ""
                                Dim outl_tac_columns As DataTable

                                ' "limit 0" returns the column layout of OUTL_TAC without any
                                ' rows.
                                outl_tac_columns = BD.QueryView("Select * from OUTL_TAC limit 0")
                                sql_insert_tac = "Insert Into OUTL_TAC ( "

                                ' ID is left out of both the column list and the SELECT list. Both
                                ' loops walk outl_tac_columns.Columns in the same order, so the two lists stay
                                ' position-aligned.
                                For Each Column As DataColumn In outl_tac_columns.Columns
                                    If Not Column.ColumnName = "ID" Then
                                        sql_insert_tac &= "`" & Column.ColumnName & "`" & ","
                                    End If
                                Next
                                ' Removes the trailing comma left by the loop.
                                sql_insert_tac = Strings.Left(sql_insert_tac, Len(sql_insert_tac) - 1)
                                sql_insert_tac &= " ) " & "Select "
                                For Each Column As DataColumn In outl_tac_columns.Columns
                                    ' The TACTIC_ID column is replaced by the new id, so the copy
                                    ' belongs to the destination. For example, with columns ID,
                                    ' OUTL_ID, TACTIC_ID, X, new id 57 and source tactic 3 with
                                    ' outlet 9, the statement is: Insert Into OUTL_TAC (
                                    ' `OUTL_ID`,`TACTIC_ID`,`X` ) Select `OUTL_ID`,57,`X` From
                                    ' OUTL_TAC Where Tactic_ID=3 And OUTL_ID=9;
                                    If Column.ColumnName = "TACTIC_ID" Then
                                        sql_insert_tac &= New_Tactic_id & ","
                                    ElseIf Column.ColumnName = "ID" Then
                                        Continue For
                                    Else
                                        sql_insert_tac &= "`" & Column.ColumnName & "`" & ","
                                    End If
                                Next
                                sql_insert_tac = Strings.Left(sql_insert_tac, Len(sql_insert_tac) - 1)
                                sql_insert_tac &= " From OUTL_TAC Where  Tactic_ID=" & CheckedNodest_dt.Rows(i).Item("TACTIC_ID").ToString & " And  OUTL_ID=" & CheckedNodest_dt.Rows(i).Item("Outl_ID").ToString & ";"

                                QueryInsert(sql_insert_tac)
                                ' Reloading dt after each insert means a later row with the same
                                ' OUTL_ID is seen as a duplicate.
                                dt = queryDataTable("Select * From OUTL_TAC Where TACTIC_ID=" & New_Tactic_id)
                                New_Tactic_Data = Nothing
                            End If
                        Next
                        ' The tree is reloaded only once, after all outlets have been processed.
                        Load_TREE("TACTIC_DATE")
                        MsgBox("Tactics have been successfully merged.  Please proceed to visually verify your tactic..")
                    Catch ex As Exception
                        ' An exception ends the loop, and the inserts already made stay in place.
                        MsgBox("Uhmm, something does not sit well: " & ex.ToString)
                    End Try
                End If
                ' Clears the id so the next merge cannot reuse it.
                New_Tactic_id = Nothing
                dt.Dispose()
            End With

        End If
    End Sub
    Private Sub TacticSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TacticSummaryToolStripMenuItem.Click
        SummarySelected()
    End Sub
    Private Sub RealToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RealToolStripMenuItem.Click
        RealSelected(0)
    End Sub
    Private Sub LocationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocationToolStripMenuItem.Click
        LocationSelected(0)
    End Sub
    ''' <summary>
    ''' Applies the same tactic-node validation as the sync report, then opens the query form for
    ''' that Tag.
    ''' </summary>
    Private Sub ToolStripButton5_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        ElseIf MultiColumnTreeView1.SelectedNode.Level <> 1 And MultiColumnTreeView1.SelectedNode.Level <> 4 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        End If
        Try
            With New Frm_Query_Tactic
                ._TACTIC_ID = MultiColumnTreeView1.SelectedNode.Tag
                ._ImageList = _imagelist
                ._MyMap = _myBCGmap
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            With New Frm_Shares_Compare_SF
                ' This form receives imageList1, while the tactic forms above receive _imagelist.
                ._ImageList = imageList1
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub multiColumnTreeView1_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles MultiColumnTreeView1.PreviewKeyDown
        If (e.KeyCode And Keys.KeyCode) = Keys.F Then
            If e.Modifiers = Keys.Control Then
            End If
        End If
    End Sub
    Private Sub TS_btn_search_Next_click(sender As Object, e As EventArgs) Handles TS_btn_search_Next.Click
        ' Each click creates a new find dialog and searches for the text in SearchTextBox1.
        dialog = New TreeViewFindReplaceDialog(MultiColumnTreeView1)
        dialog.Find(SearchTextBox1.Text, CType(0, TreeViewSearchOption), CType(0, TreeViewSearchRange))
    End Sub
    Private Sub MultiColumnTreeView1_OnNodeAfterFound(ByVal sender As Object, ByVal e As TreeNodeAdvAfterFindArgs) Handles MultiColumnTreeView1.OnNodeAfterFound
        ' The found node is painted orange, and its parent and grandparent are expanded, so a
        ' match up to two levels deep becomes visible.
        MultiColumnTreeView1.SelectedNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Orange)
        If MultiColumnTreeView1.SelectedNode.Parent IsNot Nothing Then MultiColumnTreeView1.SelectedNode.Parent.Expand()
        If MultiColumnTreeView1.SelectedNode.Parent IsNot Nothing AndAlso MultiColumnTreeView1.SelectedNode.Parent.Parent IsNot Nothing Then MultiColumnTreeView1.SelectedNode.Parent.Parent.Expand()
    End Sub
    ''' <summary>
    ''' Searches depth-first for the first node whose Text contains the keyword, ignoring case; for
    ''' example, "abc" matches "xABCy". The match is expanded and painted orange, and True is
    ''' returned. Nodes tested before it are collapsed.
    ''' </summary>
    Private Function FilterTreeNode(nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection, keyword As String) As Boolean

        Dim nodeLevel As Integer = 0
        Dim nodeCount As Integer = 0
        Dim nodeCount_Childs As Integer = 0
        Dim isMatch As Boolean = False

        For index As Integer = 0 To nodes.Count - 1
            If isMatch Then
                Exit For
            End If
            nodeCount = nodeCount + 1
            ' nodeCount and nodeLevel both rise by one on each pass, so this test always holds and
            ' every node in the collection is checked.
            If nodeLevel < nodeCount Then
                nodeLevel = nodeLevel + 1
                If nodes(index).Text.ToUpper().Contains(keyword.ToUpper()) Then
                    nodeCount_Childs = nodeCount_Childs + 1
                    nodes(index).Expand()
                    nodes(index).NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(System.Drawing.Color.Orange)
                    MultiColumnTreeView1.Refresh()
                    Return True
                Else
                    nodes(index).CollapseAll()
                End If
            End If
            ' A True result from a subtree ends the loop on the next pass and is returned up the
            ' recursion.
            isMatch = FilterTreeNode(nodes(index).Nodes, keyword)
        Next
        Return isMatch
    End Function

    ''' <summary>
    ''' Expands the whole subtree children-first, then the node itself.
    ''' </summary>
    Private Sub ExpandNode(node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv)
        For Each cur As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In node.Nodes
            ExpandNode(cur)
        Next
        node.Expanded = True
    End Sub

    Private Sub AddGrowthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddGrowthToolStripMenuItem.Click

        ' Reads the active tactic's description from the first result row. This happens outside
        ' the Try block.
        Dim tacticDesc As String = BD.QueryView("Select TACTIC.TACTIC_DESC From(TACTIC) Where TACTIC.TACTIC_ID=" & Local_Active_TACTIC_ID.ToString).Rows(0).Item(0).ToString
        ' Markers are reloaded only when the tactic shown on the map differs from the active one.
        If Not Active_TACTIC_ID = Local_Active_TACTIC_ID Then
            Try
                Me.Cursor = Cursors.WaitCursor
                ' The selected node's Tag is passed as the tactic to visualize.
                Visualize_Markers(Active_Product, _tbAutoComplete,
                                  _combEds, _imagelist, "", MultiColumnTreeView1.SelectedNode.Tag)
                Me.Cursor = Cursors.Default
                MsgBox("Tactic: " & tacticDesc & " was loaded, and is now i nuse. " & vbNewLine & "Make sure to center where the growth is to be added...")
            Catch ex As Exception
                ' The cursor is restored on failure as well.
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message)
            End Try
        End If

        ' The demographic form opens whether or not the reload ran, and it receives the map and
        ' the description read above.
        With New FrmTacDemographic
            .INI(_myBCGmap, tacticDesc)
            .Show(Me)
        End With
    End Sub
    Public Sub Refresh_Tactic_tree()
        ' Redraws the tree so node style changes made elsewhere become visible.
        Me.MultiColumnTreeView1.Refresh()
    End Sub

End Class
