' Handles the tactic tree's menu and toolbar actions: it runs one or many tactics, builds trade
' areas and opens report and chart forms for the checked or selected tactic nodes. Recursive
' walkers scan the tree for checked nodes at a fixed level and append to the shared string
' gTacticCheckNodeWhere. Callers reset that string to " (", run the walkers over each top node's
' children, then trim and close it into a filter. Batch runs also use countSelectedTactics and the
' shared progress bar and status label references. These references are set before a run and
' cleared to Nothing afterward.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView
Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub TSM_TAC_CHANGES_RPT_Click(sender As Object, e As EventArgs) Handles TSM_TAC_CHANGES_RPT.Click
        ' Only these Model values open a form; JPCST shows a notice and any other value does
        ' nothing.
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim Report As New frmOnePAGER
            Report.set_is_a_Tactic(Local_Active_TACTIC_ID) : Report.iniID(Local_Estacion) : Report.Show()
        ElseIf Model = "JPCST" Then : MsgBox("Needs to be developed")

        End If
    End Sub
    Private Sub AutomaticTacticSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Each checked level-4 node appends " OUTL_ID = <tag> Or". If the string is still " ("
        ' afterward, nothing was checked.
        gTacticCheckNodeWhere = " ("
        For Each tree_node As TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesOUTL(tree_node.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then : MsgBox("No nodes selected") : Exit Sub
        End If
        ' Dropping the last two characters removes the trailing "Or". With tags 3 and 8 the result
        ' is " ( OUTL_ID = 3 Or OUTL_ID = 8 )".
        gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2) : gTacticCheckNodeWhere &= ")"
        Dim Report As New frmAutoTactics2 : Report.Ini_(gTacticCheckNodeWhere) : Report.Show()
    End Sub
    ''' <summary>
    ''' Depth-first walk that matches only checked nodes at level 4, but still descends into every
    ''' node's children.
    ''' </summary>
    Private Sub GetSelectedNodesOUTL(nodes As TreeNodeAdvCollection)
        For Each tree_node As TreeNodeAdv In nodes
            If tree_node.Checked And tree_node.Level = 4 Then gTacticCheckNodeWhere &= " OUTL_ID = " & tree_node.Tag & " Or"
            GetSelectedNodesOUTL(tree_node.Nodes)
        Next
    End Sub
    ''' <summary>
    ''' Sets the check state on the node and on all of its descendants.
    ''' </summary>
    Private Sub NodosCheckRecursive(ByVal n As TreeNodeAdv, ByVal check As Boolean)
        n.Checked = check
        For Each tn As TreeNodeAdv In n.Nodes
            NodosCheckRecursive(tn, check)
        Next

    End Sub
    Private Sub MultiColumnTreeView1_AfterCheck(sender As Object, e As TreeNodeAdvEventArgs) Handles MultiColumnTreeView1.AfterCheck
        ' Setting Checked inside NodosCheckRecursive can raise AfterCheck again. The flag makes
        ' those nested calls skip the cascade so it runs once per user click.
        If flagCheckNode = False Then
            flagCheckNode = True
            ' Checking a level-4 node affects only that node. Checking a higher-level node
            ' cascades the state to everything beneath it.
            If e.Node.Level <> 4 Then
                NodosCheckRecursive(e.Node, e.Node.Checked)
            End If
            flagCheckNode = False
        End If

        ' The filter is rebuilt here only to learn whether any level-4 node is checked. The result
        ' drives the Run Selected menu's visibility, and the string is then cleared.
        gTacticCheckNodeWhere = " (" : For Each tree_node As TreeNodeAdv In MultiColumnTreeView1.Nodes : GetSelectedNodesOUTL(tree_node.Nodes) : Next
        If gTacticCheckNodeWhere = " (" Then
            RunSelectedToolStripMenuItem1.Visible = False
        Else : RunSelectedToolStripMenuItem1.Visible = True
        End If
        gTacticCheckNodeWhere = ""
    End Sub
    ''' <summary>
    ''' Collects the Tag of every descendant in pre-order, excluding parentNode itself, into the
    ''' caller's list.
    ''' </summary>
    Sub GetAllChildren(parentNode As TreeNode, nodes As List(Of String))
        For Each childNode As TreeNode In parentNode.Nodes
            nodes.Add(childNode.Tag)
            GetAllChildren(childNode, nodes)
        Next
    End Sub
    Private Sub RunSelectedToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RunSelectedToolStripMenuItem1.Click
        messageError = ""
        If MessageBox.Show(Me, "Do you want to run these tactics?  ", "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' VerifyRunningTactic must return True before a batch starts.
            If VerifyRunningTactic() = False Then Exit Sub
            countSelectedTactics = 0
            ' GetSelectedNodesTactic counts the checked level-4 nodes into countSelectedTactics,
            ' which RunManyTactis then checks. The filter string it builds is not read on this
            ' path.
            gTacticCheckNodeWhere = " ("
            For Each tree_node As TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesTactic(tree_node.Nodes)
            Next
            RunManyTactis()
        End If
    End Sub
    Private Sub GetSelectedNodesTactic(nodes As TreeNodeAdvCollection)
        For Each tree_node As TreeNodeAdv In nodes
            ' Each match adds " TACTIC_ID = <tag> Or" and increments countSelectedTactics.
            If tree_node.Checked And tree_node.Level = 4 Then : gTacticCheckNodeWhere &= " TACTIC_ID = " & tree_node.Tag & " Or" : countSelectedTactics += 1
            End If
            GetSelectedNodesTactic(tree_node.Nodes)
        Next
    End Sub
    Private Sub GetSelectedNodesOutlet(nodes As TreeNodeAdvCollection)
        For Each tree_node As TreeNodeAdv In nodes
            If tree_node.Checked And tree_node.Level = 5 Then : gTacticCheckNodeWhere &= " OUTL_ID = " & tree_node.Tag & " Or" : countSelectedTactics += 1
            End If
            GetSelectedNodesOutlet(tree_node.Nodes)
        Next
    End Sub
    ''' <summary>
    ''' For checked level-5 nodes, appends "&lt;tag&gt;, " to the shared string. It reads that
    ''' node's coordinates from OUTL_TAC, keyed by the node's tag and its parent's tag, and adds a
    ''' row to CheckedNodest_dt. Only the first returned row is used, so the query must return at
    ''' least one row or Rows(0) throws.
    ''' </summary>
    Private Sub GetSelectedNodesOutletMergeTac(nodes As TreeNodeAdvCollection)
        For Each tree_node As TreeNodeAdv In nodes
            If tree_node.Checked And tree_node.Level = 5 Then
                gTacticCheckNodeWhere &= tree_node.Tag & ", " : Dim SQLS = BD.queryDataTable("Select OUTL_ID, LATY_NUM, LONX_NUM FROM OUTL_TAC Where OUTL_ID=" & tree_node.Tag & " And TACTIC_ID= " & tree_node.Parent.Tag & ";")
                CheckedNodest_dt.Rows.Add(tree_node.Tag, tree_node.Parent.Tag, SQLS.Rows(0)("LATY_NUM"), SQLS.Rows(0)("LONX_NUM")) : countSelectedTactics += 1
            End If
            GetSelectedNodesOutletMergeTac(tree_node.Nodes)
        Next
    End Sub
    Private Sub LocVolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocVolToolStripMenuItem.Click
        LocationSelected(Local_Active_TACTIC_ID)
    End Sub
    ''' <summary>
    ''' A tacticID of 0 charts the checked tactics. Any other value, negative included, charts that
    ''' single tactic. Both cases use the LOC_VOL mode.
    ''' </summary>
    Sub LocationSelected(ByVal tacticID As Integer)
        If tacticID = 0 Then
            gTacticCheckNodeWhere = " ("
            For Each tree_node As TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesTactic(tree_node.Nodes)
            Next
            ' The empty-selection check must come before the trim, because trimming " (" would
            ' leave an invalid filter.
            If gTacticCheckNodeWhere = " (" Then : MsgBox("No nodes selected") : Exit Sub
            End If
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2) : gTacticCheckNodeWhere &= ")"
            Try : Dim Resultados As New frmGraphicStrategia : Resultados.setWhere(gTacticCheckNodeWhere, "LOC_VOL") : Resultados.Show()
            Catch ex As Exception : MsgBox(ex.Message)
            End Try
        Else : Dim Resultados As New frmGraphicStrategia
            Resultados.setWhere("tactic_id=" & tacticID, "LOC_VOL") : Resultados.Show()
        End If
    End Sub
    Private Sub RealVolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RealVolToolStripMenuItem.Click
        RealSelected(Local_Active_TACTIC_ID)
    End Sub
    ''' <summary>
    ''' Mirrors LocationSelected with the CALC_VOL mode. Here only positive ids take the
    ''' single-tactic path; zero or negative ids use the checked nodes.
    ''' </summary>
    Sub RealSelected(tactic_id As Integer)
        If tactic_id > 0 Then : Dim Resultados As New frmGraphicStrategia : Resultados.setWhere("tactic_id=" & tactic_id, "CALC_VOL") : Resultados.Show()
            Exit Sub
        End If
        gTacticCheckNodeWhere = " ("
        For Each tree_node As TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesTactic(tree_node.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then : MsgBox("No nodes selected") : Exit Sub
        End If
        gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2) : gTacticCheckNodeWhere &= ")"
        Try : Dim Resultados As New frmGraphicStrategia : Resultados.setWhere(gTacticCheckNodeWhere, "CALC_VOL") : Resultados.Show()
        Catch ex As Exception : MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub SummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SummaryToolStripMenuItem.Click
        ' Summarizes only the active tactic, without regard to checked nodes.
        Try : Dim Report As New FRM_NB_SUMMARY : Report.ini_("(VVSR_TAC.TACTIC_ID = " & Local_Active_TACTIC_ID & ")") : Report.Show()
        Catch ex As Exception : MsgBox(ex.Message)
        End Try
    End Sub
    Sub SummarySelected()
        gTacticCheckNodeWhere = " ("
        For Each tree_node As TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesTactic(tree_node.Nodes)
        Next
        ' With no checked tactics, an empty filter is passed to the summary form.
        If gTacticCheckNodeWhere = " (" Then
            Dim Report As New FRM_NB_SUMMARY : Report.ini_("") : Report.Show()
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2) : gTacticCheckNodeWhere &= ")"
            Dim Report As New FRM_NB_SUMMARY : Report.ini_(gTacticCheckNodeWhere) : Report.Show()
        End If
        gTacticCheckNodeWhere = ""
    End Sub
    ''' <summary>
    ''' Each checked level-4 node is unchecked and countSelectedTactics is decremented before its
    ''' trade area is built. CInt rounds percent half to even, so 12.5 becomes 12 and 13.5 becomes
    ''' 14.
    ''' </summary>
    Sub GetSelectedNodesTradeAreaDefinition(nodes As TreeNodeAdvCollection, percent As Single)
        For Each tree_node As TreeNodeAdv In nodes
            If tree_node.Checked And tree_node.Level = 4 Then
                ' Progress references are assigned before each call so the called routine reports
                ' to this form's progress bar and status label.
                tree_node.Checked = False : MyProgessBarTactic = ToolStripProgressBar1 : mystatusStripTactic = TS_LBL_TACTC : countSelectedTactics -= 1
                MyProgessBarTactic = ToolStripProgressBar1 : mystatusStripTactic = TS_LBL_TACTC : CreateAreaTopPercent(tree_node.Tag, CInt(percent), True)
            End If
            GetSelectedNodesTradeAreaDefinition(tree_node.Nodes, percent)
        Next
    End Sub
    ''' <summary>
    ''' Runs each checked level-4 tactic in tree order. Unchecking the node first means a rerun does
    ''' not repeat tactics that were already processed. A failed run shows a message and the walk
    ''' continues with the next node.
    ''' </summary>
    Sub GetSelectedNodesRun(nodes As TreeNodeAdvCollection)
        For Each tree_node As TreeNodeAdv In nodes
            If tree_node.Checked And tree_node.Level = 4 Then
                tree_node.Checked = False : MyProgessBarTactic = ToolStripProgressBar1 : mystatusStripTactic = TS_LBL_TACTC : countSelectedTactics -= 1
                MyProgessBarTactic = ToolStripProgressBar1 : mystatusStripTactic = TS_LBL_TACTC
                ' The True argument distinguishes this batch call from the single run in
                ' Start_run, which passes False.
                If Run_INI_Convenience_ratings(Me, MyProgessBarTactic, mystatusStripTactic, tree_node.Tag, True, My.Settings.ATCF, Language) Then
                Else
                    MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                End If
            End If
            GetSelectedNodesRun(tree_node.Nodes)
        Next
    End Sub
    ''' <summary>
    ''' Both branches reset RUNNNG_TACTIC in SETTINGS to 0 and release the progress references. The
    ''' cursor is restored after the walk finishes.
    ''' </summary>
    Sub RunManyTactis()
        Cursor = Cursors.WaitCursor
        If countSelectedTactics = 0 Then
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0") : Cursor.Current = Cursors.Default
            MyProgessBarTactic = Nothing : mystatusStripTactic = Nothing : MsgBox("Finished")
        Else
            For Each tree_node As TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesRun(tree_node.Nodes)
            Next
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0") : MyProgessBarTactic = Nothing : mystatusStripTactic = Nothing : MsgBox("Finished")
        End If
        Cursor = Cursors.Default
    End Sub
    Sub RunManyTradeAreaDefinition(ByVal percent As Single)
        Cursor = Cursors.WaitCursor
        ' Unlike RunManyTactis, this path does not touch the SETTINGS table.
        If countSelectedTactics = 0 Then
            Cursor.Current = Cursors.Default : MyProgessBarTactic = Nothing : mystatusStripTactic = Nothing : MsgBox("Finished")
        Else
            For Each tree_node As TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesTradeAreaDefinition(tree_node.Nodes, percent)
            Next
            MyProgessBarTactic = Nothing : mystatusStripTactic = Nothing : MsgBox("Finished")
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles Ejecutar_Tactic_TSB.Click
        ' OrElse short-circuits, so Tag.ToString is reached only when a node and its Tag exist.
        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then : MsgBox("Must select a tactic node") : Exit Sub
        ElseIf MultiColumnTreeView1.SelectedNode.Level <> 4 Then : MsgBox("Must select a tactic node") : Exit Sub
        Else
            Start_run()
        End If
    End Sub
    Sub Start_run()
        Cursor = Cursors.WaitCursor
        ' The Run button is hidden and the Running indicator shown until the Try or the Catch
        ' restores them. An exception therefore cannot leave the toolbar stuck.
        Try : Ejecutar_Tactic_TSB.Visible = False : TS_BTN_Running.Visible = True
            If MultiColumnTreeView1.SelectedNode Is Nothing Then : MsgBox("A tactic folder must be selected for this option...")
            ElseIf MultiColumnTreeView1.SelectedNode.Level = 4 Then : Tactic_Name_Exe = MultiColumnTreeView1.SelectedNode.Text
                ' The chosen node becomes the active tactic before the confirmation prompt, so it
                ' stays set even if the user declines.
                Local_Active_TACTIC_ID = MultiColumnTreeView1.SelectedNode.Tag
                If MessageBox.Show(Me, "Do you want to run " & Tactic_Name_Exe, "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If VerifyRunningTactic() Then
                        MyProgessBarTactic = ToolStripProgressBar1 : mystatusStripTactic = TS_LBL_TACTC
                        TS_LBL_TACTC.Visible = True : TS_LBL_TACTC.Text = "Execution starts..."
                        ' Lets the status label repaint before the run holds the UI thread.
                        Application.DoEvents()
                        If Run_INI_Convenience_ratings(Me, MyProgessBarTactic, mystatusStripTactic, Local_Active_TACTIC_ID, False, My.Settings.ATCF, Language) Then
                        Else
                            ToolStripProgressBar1.Visible = False : ToolStripProgressBar1.Enabled = False : ToolStripProgressBar1.Value = 0
                            MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                        End If
                    End If
                End If
                ' The node's icon is reset after every path through the confirmation, whether the
                ' run succeeded, failed or was declined.
                MultiColumnTreeView1.SelectedNode.LeftImage = imageList1.Images(Key_Num("WORLDLA", 0))
            Else : MsgBox("You must select a tactic folder to execute a simulation...")
            End If
            MyProgessBarTactic = Nothing : mystatusStripTactic = Nothing : Ejecutar_Tactic_TSB.Visible = True : TS_BTN_Running.Visible = False
        Catch ex As Exception : MyProgessBarTactic = Nothing : mystatusStripTactic = Nothing : Ejecutar_Tactic_TSB.Visible = True : TS_BTN_Running.Visible = False : MsgBox(ex.Message)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles TSBtn_View_results.Click
        ' Nothing checks for a missing selected node here, so that case reaches the Catch and is
        ' shown as the exception message.
        Try : If MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then : MsgBox("Must select a tactic node")
            ElseIf MultiColumnTreeView1.SelectedNode.Level <> 4 Then : MsgBox("Must select a tactic node")
            Else : With New frmViewTactic : ._INI(_myBCGmap, MultiColumnTreeView1.SelectedNode.Tag, 255) : .Show() : End With
            End If
        Catch ex As Exception : MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub EjecutarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EjecutarToolStripMenuItem.Click
        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then : MsgBox("Must select a tactic node") : Exit Sub
        ElseIf MultiColumnTreeView1.SelectedNode.Level <> 4 Then : MsgBox("Must select a tactic node") : Exit Sub
        Else
            Start_run()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles TSBtn_Refresh.Click
        ' Reloads the tree with "TACTIC_DATE" as the argument.
        Load_TREE("TACTIC_DATE")
    End Sub

End Class
