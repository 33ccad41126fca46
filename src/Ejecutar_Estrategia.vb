Imports System.IO
Imports System.Text
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
''' <summary>
''' Window that lists saved tactics as a tree and acts on them: run one or several, rename, copy,
''' delete, paste outlets between tactics, center the shared map on an outlet, and open the editor,
''' chart and summary forms for the selected tactic or outlet.
''' </summary>
Public Class Ejecutar_Estrategia
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' TACTIC_ID of the tactic node last clicked, either directly (level 3) or through the parent
    ''' of a clicked outlet (level 4); most menu handlers act on this value.
    ''' </summary>
    Private MY_TACTIC_ID As Integer
    ''' <summary>
    ''' OUTL_ID of the outlet node last clicked (level 4); it stays set after a later click on a
    ''' tactic node, so outlet actions use the last outlet chosen.
    ''' </summary>
    Private Estacion As Integer
    ''' <summary>
    ''' Map control passed in through INI; clicking an outlet and the Map menu move its Position, so
    ''' INI must run before those events or they fail on a null reference.
    ''' </summary>
    Private _myBCGmap As GMap.NET.WindowsForms.GMapControl
    Private _mymainForm As Form ' the earlier main window (FrmDORVANEXMain) opens this screen too
    ''' <summary>
    ''' Flag that acts as a one-item outlet clipboard: set by the copy-outlet handler, cleared after
    ''' a successful paste, and read on right-click of a tactic to decide whether the paste item is
    ''' shown.
    ''' </summary>
    Private Current_Row As Integer
    Private Treesortorder As Integer = -1
    Public Nodetodelete As TreeNode
    Private Sql_Strg As String
    Private StoreCopiedtoClipboard As Boolean = False
    ''' <summary>
    ''' OUTL_ID of the outlet waiting to be pasted, held as a Double; the paste handler reads it
    ''' together with TAC_ID_SOURCE and resets it to 0 after a successful insert.
    ''' </summary>
    Public OUTL_source As Double
    ''' <summary>
    ''' TACTIC_ID the copied outlet came from; the paste reads the full source row from OUTL_TAC
    ''' using this pair of ids.
    ''' </summary>
    Public TAC_ID_SOURCE As Integer
    ''' <summary>
    ''' Delegate for Image.GetThumbnailImage; MycallBack returns False, which tells GDI+ not to
    ''' abort thumbnail creation.
    ''' </summary>
    Private CallBack As New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' Display text of the current tactic node, used as the default name in the rename and copy
    ''' prompts and in the run confirmation.
    ''' </summary>
    Private Tactic_Name_Exe As String = ""
    ''' <summary>
    ''' Texts of expanded level-1 folders saved before a tree reload so they can be expanded again
    ''' afterwards.
    ''' </summary>
    Private nodeNivel1() As String
    ''' <summary>
    ''' Expanded level-2 folders saved as pairs, row 0 holding the parent folder text and row 1 the
    ''' subfolder text; the same subfolder name can appear under two folders, so both parts are
    ''' needed to match.
    ''' </summary>
    Private nodeNivel2(,) As String
    ''' <summary>
    ''' TACTIC_IDs (node Tags) of expanded tactic nodes; ids are used rather than text because two
    ''' tactics may share a description.
    ''' </summary>
    Private nodeNivel3() As Integer
    ''' <summary>
    ''' Number of entries filled in nodeNivel1; each of the three counters is reset to 0 at the
    ''' start of every Load_Tree.
    ''' </summary>
    Private nodeNivel1count As Integer
    Private nodeNivel2count As Integer
    Private nodeNivel3count As Integer
    Private messageError As String = ""
    ''' <summary>
    ''' Re-entrancy guard for TreeView1_AfterCheck: cascading a check to child nodes raises
    ''' AfterCheck again for each child, and while this flag is set those nested events skip the
    ''' cascade.
    ''' </summary>
    Private flagCheckNode As Boolean = False
    ''' <summary>
    ''' Number of checked tactic nodes still waiting to run; GetSelectedNodesTactic adds one per
    ''' checked tactic and GetSelectedNodesRun subtracts one as it starts each run.
    ''' </summary>
    Public countSelectedTactics As Integer = 0
    ''' <summary>
    ''' Stores the map and the owning window; the window is passed on to the planner and
    ''' market-analysis forms this screen opens.
    ''' </summary>
    Public Sub INI(mymap As GMap.NET.WindowsForms.GMapControl, winny As System.Windows.Forms.Form)
        _myBCGmap = mymap
        _mymainForm = winny
    End Sub
    ''' <summary>
    ''' Abort callback for thumbnail creation; returning False lets GetThumbnailImage finish
    ''' normally.
    ''' </summary>
    Public Function MycallBack() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' On load, hides the tsmTA menu for every company other than the privileged one, builds the
    ''' tree in date order, then runs each context-menu item and sub-item through Translated_Str.
    ''' </summary>
    Public Sub Ejecutar_Estrategia_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If ApplicationEmpresaUser <> "DORVANEX" Then
            tsmTA.Visible = False
        End If
        Call Load_Tree("TACTIC_DATE")
        ' The loop casts every top-level item and every drop-down item to ToolStripMenuItem, so
        ' each entry it meets in these menus must be of that type.
        For Each mycomp As ToolStripMenuItem In Mi_MENU.Items
            mycomp.Text = Translated_Str(mycomp.Text)
            For Each subsub As ToolStripMenuItem In mycomp.DropDownItems
                subsub.Text = Translated_Str(subsub.Text)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Walks the tree depth-first and records every expanded node at levels 1 to 3 in the nodeNivel
    ''' arrays, so Load_Tree can restore the same open folders after it clears and rebuilds the
    ''' tree.
    ''' </summary>
    Sub GetSelectedNodesToStayOpen(ByVal nodes As TreeNodeCollection)
        Try
            For Each t As TreeNode In nodes
                If t.IsExpanded = True Then
                    ' Level 0 is the market root; Load_Tree expands it on every rebuild, so it is
                    ' not recorded here.
                    If t.Level = 1 Then
                        nodeNivel1(nodeNivel1count) = t.Text
                        nodeNivel1count += 1
                    ElseIf t.Level = 2 Then
                        ' Column nodeNivel2count gets both the parent text and the node text; for
                        ' example subfolder "Q1" under folder "North" is stored as ("North",
                        ' "Q1").
                        nodeNivel2(0, nodeNivel2count) = t.Parent.Text
                        nodeNivel2(1, nodeNivel2count) = t.Text
                        nodeNivel2count += 1
                    ElseIf t.Level = 3 Then
                        ' Tactic nodes carry TACTIC_ID as their Tag, so the expanded state is
                        ' restored by id rather than by display name.
                        nodeNivel3(nodeNivel3count) = t.Tag
                        nodeNivel3count += 1
                    End If
                End If
                ' Recursion visits children whether or not the parent is expanded, so an expanded
                ' node under a collapsed parent is still recorded.
                Call GetSelectedNodesToStayOpen(t.Nodes)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of GetSelectedNodesToStayOpen: after a rebuild it expands each node whose
    ''' level-specific key matches a saved entry (text for level 1, parent text plus text for level
    ''' 2, Tag for level 3).
    ''' </summary>
    Sub ExpandSelectedNodes(ByVal nodes As TreeNodeCollection)
        Try
            For Each t As TreeNode In nodes
                If t.Level = 1 Then
                    For i As Integer = 0 To nodeNivel1count - 1
                        If nodeNivel1(i) = t.Text Then
                            t.Expand()
                            Exit For
                        End If
                    Next
                ElseIf t.Level = 2 Then
                    For i As Integer = 0 To nodeNivel2count - 1
                        ' A level-2 node is expanded only when both the folder and the subfolder
                        ' text match the same saved pair, so "Q1" under "South" stays closed when
                        ' only "North/Q1" was open.
                        If nodeNivel2(0, i) = t.Parent.Text And nodeNivel2(1, i) = t.Text Then
                            t.Expand()
                            Exit For
                        End If
                    Next
                ElseIf t.Level = 3 Then
                    For i As Integer = 0 To nodeNivel3count - 1
                        ' Compares the saved TACTIC_ID with the node Tag; Level 4 outlet nodes
                        ' have no children and are never restored.
                        If nodeNivel3(i) = t.Tag Then
                            t.Expand()
                            Exit For
                        End If
                    Next
                End If
                ' Recurses into every child so that nodes at all depths are checked against the
                ' saved lists.
                Call ExpandSelectedNodes(t.Nodes)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tactic tree from the database in five levels: market root, Level1 folder,
    ''' Level2 subfolder, tactic (Tag = TACTIC_ID) and outlet (Tag = OUTL_ID as text), ordered by
    ''' the given TACTIC column. Expanded folders and tactics are saved first and reopened
    ''' afterwards.
    ''' </summary>
    Public Sub Load_Tree(orderby As String)
        nodeNivel1count = 0
        nodeNivel2count = 0
        nodeNivel3count = 0
        ' Each expanded node adds at most one entry to one array, so the current total node count
        ' plus one is always enough room for the save pass.
        ReDim nodeNivel1(TreeView1.GetNodeCount(True) + 1)
        ReDim nodeNivel2(2, TreeView1.GetNodeCount(True) + 1)
        ReDim nodeNivel3(TreeView1.GetNodeCount(True) + 1)

        ' Saving starts below each root node, before Clear, because afterwards there would be
        ' nothing to read.
        For Each m As TreeNode In TreeView1.Nodes
            GetSelectedNodesToStayOpen(m.Nodes)
        Next

        Dim mywhere As String = ""
        ' Non-privileged companies never see tactics in the reserved Level1 folder; the same
        ' filter is added to all three TACTIC queries so that folders and tactics stay consistent.
        If ApplicationEmpresaUser <> "DORVANEX" Then
            mywhere = " and level1 <> 'DORVANEX PROD'"
        End If
        Dim olev3 As DataTable
        ' The orderby argument is placed straight into ORDER BY; callers pass only TACTIC_DATE,
        ' TACTIC_DESC or TACTIC_ID. This order decides the tactic order inside each subfolder,
        ' because the later DataTable.Select calls keep the table's row order.
        olev3 = BD.queryDataTable("Select * FROM TACTIC WHERE TACTIC_ID>0 " & mywhere & " order by " & orderby)
        TreeView1.ImageList = photoList
        ' Clear comes before BeginUpdate, so the nodes added below are drawn only once, at
        ' EndUpdate.
        TreeView1.Nodes.Clear()
        TreeView1.BeginUpdate()
        Dim NODO As TreeNode
        NODO = TreeView1.Nodes.Add(Market_Name)
        NODO.SelectedImageKey = "DORVANEX1.BMP"
        NODO.ImageKey = "DORVANEX1.BMP"
        NODO.TreeView.ShowPlusMinus = True
        Dim olevn4 As New DataTable
        ' All outlets of all tactics are loaded in one query and matched to tactics in memory with
        ' DataTable.Select, instead of one query per tactic.
        olevn4 = BD.queryDataTable("Select TACTIC_ID, OUTL_ID,Outl_name, P1_BR_NAME FROM OUTL_TAC WHERE TACTIC_ID>0 ;")
        Dim photoind As String = ""
        Dim tac_niveles As DataTable
        tac_niveles = BD.queryDataTable("Select distinct Level1 FROM TACTIC WHERE TACTIC_ID>0 " & mywhere & " order by Level1;")
        Dim tac_niveles2 As DataTable
        ' Distinct (Level1, Level2) pairs; each folder picks its own pairs from this table, so a
        ' subfolder name used under two folders produces two separate nodes.
        tac_niveles2 = BD.queryDataTable("Select distinct Level1, Level2 FROM TACTIC WHERE TACTIC_ID>0 " & mywhere & " order by Level1,Level2;")
        Try
            For Each lev1 As DataRow In tac_niveles.Rows
                Dim subnodo As TreeNode
                ' Folder and subfolder nodes carry their text as Tag; only tactic and outlet nodes
                ' carry ids.
                subnodo = NODO.Nodes.Add(lev1.Item("Level1"))
                subnodo.Tag = lev1.Item("Level1")
                subnodo.SelectedImageKey = "FOLDER_OPEN.BMP"
                subnodo.ImageKey = "FOLDER.BMP"

                ' Single quotes are doubled for the DataTable.Select filter syntax; a folder named
                ' O'Neil becomes the filter level1='O''Neil'.
                For Each lev2 As DataRow In tac_niveles2.Select("level1='" & lev1.Item("Level1").ToString().Replace("'", "''") & "'", "Level2")
                    Dim subnodo2 As TreeNode
                    subnodo2 = subnodo.Nodes.Add(lev2.Item("Level2"))
                    subnodo2.Tag = lev2.Item("Level2")
                    subnodo2.SelectedImageKey = "SUBFOLDER_OPEN.BMP"
                    subnodo2.ImageKey = "SUBFOLDER.BMP"
                    'Search tactics with lev1 and lev2
                    For Each w2 As DataRow In olev3.Select("level1='" & lev2.Item("Level1").ToString().Replace("'", "''") & "' and level2='" & lev2.Item("Level2").ToString().Replace("'", "''") & "'")
                        Dim subnodo3 As TreeNode
                        ' Tactic node text is TACTIC_DESC; the icon shows whether the RAN column
                        ' is true (run at least once) or not.
                        subnodo3 = subnodo2.Nodes.Add(w2.Item("TACTIC_DESC"))
                        subnodo3.Tag = w2.Item("TACTIC_ID")
                        subnodo3.SelectedImageKey = "TAC_EDIT.BMP"
                        If w2.Item("RAN") Then
                            subnodo3.ImageKey = "WORLD.BMP"
                        Else
                            subnodo3.ImageKey = "UNRAN_TATIC.BMP"
                        End If

                        ' Matches outlets by TACTIC_ID in memory; a tactic with no OUTL_TAC rows
                        ' gets no children.
                        For Each W3 As DataRow In olevn4.Select("TACTIC_ID=" & w2.Item("TACTIC_ID") & "")
                            Dim subnodo4 As TreeNode
                            ' Outlet text is "name / id", for example "Main St / 120", while the
                            ' Tag holds only the id as a string, so handlers read the id from Tag
                            ' and never parse the text.
                            subnodo4 = subnodo3.Nodes.Add(W3.Item("Outl_name") & " / " & W3.Item("OUTL_ID"))
                            subnodo4.Tag = W3.Item("OUTL_ID").ToString
                            ' A brand logo named after P1_BR_NAME with a .PNG extension in
                            ' Utilities.Logos_Dir is used when the file exists; photoList must
                            ' then contain an image under that same key for it to show.
                            If System.IO.File.Exists(Utilities.Logos_Dir & W3("P1_BR_NAME") & ".PNG") Then
                                photoind = W3("P1_BR_NAME") & ".PNG"
                            Else
                                ' Without a logo, store-type models (JPCST, CLSUPER, HOCST) get
                                ' the CVS icon and every other model gets the pump icon.
                                If Utilities.Model = "JPCST" Or Utilities.Model = "CLSUPER" Or Utilities.Model = "HOCST" Then
                                    photoind = "CVS.BMP"
                                ElseIf Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                                    photoind = "PUMPICON.BMP"
                                Else
                                    photoind = "PUMPICON.BMP"
                                End If
                            End If

                            subnodo4.ImageKey = photoind
                            subnodo4.SelectedImageKey = photoind
                        Next
                    Next
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' EndUpdate and the expand/restore steps are outside the Try, so they run even when
        ' building a branch throws and a message box is shown.
        TreeView1.EndUpdate()
        ' The root is always expanded so the folder list is visible after each reload.
        TreeView1.Nodes(0).Expand()


        For Each m As TreeNode In TreeView1.Nodes
            ExpandSelectedNodes(m.Nodes)
        Next
        ' The saved-state arrays are released; the next Load_Tree allocates them again with ReDim.
        nodeNivel1 = Nothing
        nodeNivel2 = Nothing
        nodeNivel3 = Nothing
        ' Mi_MENU stays hidden until a node click assigns it as the tree's context menu.
        Mi_MENU.Visible = False
    End Sub
    ''' <summary>
    ''' Sets up the context menu for the clicked level and records which tactic and outlet later
    ''' menu commands act on. Mi_MENU items are addressed by index, so reordering the menu in the
    ''' designer changes which command each line shows or hides.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Mi_MENU.Items(0).Visible = False
        Mi_MENU.Items(1).Visible = False
        TreeView1.ContextMenuStrip = Mi_MENU

        ' Right-click on the root, a folder or a subfolder swaps in menuOrderBy, whose items
        ' reload the tree sorted by date, name or id.
        If e.Button = Windows.Forms.MouseButtons.Right And (e.Node.Level = 0 Or e.Node.Level = 1 Or e.Node.Level = 2) Then ''''secundario
            Mi_MENU.Items(0).Visible = False
            Mi_MENU.Items(1).Visible = False
            Mi_MENU.Items(2).Visible = False
            Mi_MENU.Items(3).Visible = False
            Mi_MENU.Items(4).Visible = False
            Mi_MENU.Items(5).Visible = False
            Mi_MENU.Items(6).Visible = False
            Mi_MENU.Items(7).Visible = False
            Mi_MENU.Items(8).Visible = False
            Mi_MENU.Items(9).Visible = False
            Mi_MENU.Items(10).Visible = False
            Mi_MENU.Items(11).Visible = False
            Mi_MENU.Items(12).Visible = False
            Mi_MENU.Items(14).Visible = False
            Mi_MENU.Items(15).Visible = False
            TreeView1.ContextMenuStrip = menuOrderBy
        ElseIf e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 3 Then ''''secundario
            Mi_MENU.Items(0).Visible = False
            Mi_MENU.Items(1).Visible = True
            Mi_MENU.Items(2).Visible = True
            Mi_MENU.Items(3).Visible = False
            Mi_MENU.Items(4).Visible = True
            Mi_MENU.Items(5).Visible = True
            Mi_MENU.Items(6).Visible = False
            Mi_MENU.Items(7).Visible = False
            ' The paste-outlet item appears only after an outlet has been copied and not yet
            ' pasted.
            If StoreCopiedtoClipboard Then Mi_MENU.Items(8).Visible = True Else Mi_MENU.Items(8).Visible = False
            Mi_MENU.Items(10).Visible = False
            Mi_MENU.Items(11).Visible = False
            Mi_MENU.Items(12).Visible = True
            Mi_MENU.Items(9).Visible = True
            ' Item 13 is shown only for the privileged company value.
            If ApplicationEmpresaUser = "DORVANEX" Then Mi_MENU.Items(13).Visible = True Else Mi_MENU.Items(13).Visible = False
            Mi_MENU.Items(14).Visible = True
            Mi_MENU.Items(15).Visible = True
            ' Nodetodelete keeps the clicked tactic node so the delete handler can remove it from
            ' the tree without a full reload.
            Tactic_Name_Exe = e.Node.Text
            Nodetodelete = e.Node
            ' Tag is an Object holding TACTIC_ID; it is converted implicitly to the Integer field.
            MY_TACTIC_ID = e.Node.Tag
        ElseIf e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 4 Then
            Mi_MENU.Items(0).Visible = True
            Mi_MENU.Items(1).Visible = False
            Mi_MENU.Items(2).Visible = False
            Mi_MENU.Items(3).Visible = True
            Mi_MENU.Items(4).Visible = False
            Mi_MENU.Items(5).Visible = False
            Mi_MENU.Items(6).Visible = True
            Mi_MENU.Items(7).Visible = True
            Mi_MENU.Items(8).Visible = False
            Mi_MENU.Items(9).Visible = False
            Mi_MENU.Items(10).Visible = True
            Mi_MENU.Items(11).Visible = True
            Mi_MENU.Items(12).Visible = False
            Mi_MENU.Items(13).Visible = False
            Mi_MENU.Items(14).Visible = False
            Mi_MENU.Items(15).Visible = False
            ' For an outlet, the tactic context comes from the parent node, so the edit, delete
            ' and map commands know both ids.
            Estacion = e.Node.Tag
            Tactic_Name_Exe = e.Node.Parent.Text
            MY_TACTIC_ID = e.Node.Parent.Tag
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 4 Then
            Estacion = e.Node.Tag
            Tactic_Name_Exe = e.Node.Parent.Text
            MY_TACTIC_ID = e.Node.Parent.Tag
            Dim otable As New DataTable
            ' The pair (OUTL_ID, TACTIC_ID) identifies one OUTL_TAC row; Rows(0) assumes the row
            ' exists because the node was built from that table.
            otable = BD.QueryView("SELECT LONX_NUM, LATY_NUM from OUTL_TAC where OUTL_ID= " & Estacion & " And Tactic_ID=" & MY_TACTIC_ID & ";")
            Dim row As DataRow = otable.Rows(0)
            ' A null or zero latitude counts as missing; NZ turns null into 0 so both cases take
            ' the message path.
            If NZ(row.Item("LATY_NUM"), 0) = 0 Then
                MsgBox("Station does noy have valid latitudes and longitudes")
            Else
                _myBCGmap.Position = New GMap.NET.PointLatLng(Convert.ToDouble(row.Item("LATY_NUM")), Convert.ToDouble(row.Item("LONX_NUM")))
                otable.Dispose()
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 3 Then
            Tactic_Name_Exe = e.Node.Text
            MY_TACTIC_ID = e.Node.Tag
            ' For the privileged company, the window title shows the selected TACTIC_ID.
            If ApplicationEmpresaUser = "DORVANEX" Then Me.Text = "Tactic ID:" & MY_TACTIC_ID
        ElseIf e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 0 Then
        End If
    End Sub
    ''' <summary>
    ''' Runs the current tactic after confirmation. verifyRunningTactic sets the shared SETTINGS
    ''' lock before the run starts, and the progress bar and status label are stored in the shared
    ''' fields read during the run.
    ''' </summary>
    Private Sub EjecutarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EjecutarToolStripMenuItem.Click

        If MessageBox.Show(Me, "Do you want to run " & Tactic_Name_Exe, "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Returns without running when another run holds the SETTINGS lock.
            If verifyRunningTactic() = False Then Exit Sub
            MyProgessBarTactic = ToolStripProgressBar1
            mystatusStripTactic = ToolStripStatusLabel1
            If Run_INI_Convenience_ratings(Me, ToolStripProgressBar1, ToolStripStatusLabel1, MY_TACTIC_ID, False, My.Settings.ATCF, Language) = True Then

            Else
                ' On failure the progress bar is hidden, disabled and reset to 0 before the
                ' message, so the next run starts from a clean bar.
                ToolStripProgressBar1.Visible = False
                ToolStripProgressBar1.Enabled = False
                ToolStripProgressBar1.Value = 0
                MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
            End If
        End If


    End Sub
    ''' <summary>
    ''' Opens the outlet editor that belongs to the current Model, in tactic mode for MY_TACTIC_ID
    ''' and positioned on outlet Estacion; models without an editor only show a message.
    ''' </summary>
    Private Sub EditarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditarToolStripMenuItem.Click
        If Model = "JPCST" Then

            Dim myform As New frmRO_JP_Planner
            myform.set_is_a_Tactic(MY_TACTIC_ID)
            myform.INI(_myBCGmap, _mymainForm)

            myform.iniID(Estacion)
            myform.Show(Me)
        ElseIf Model = "CLSUPER" Then
            MsgBox("not yet")
        ElseIf Model = "HOCST" Then
            MsgBox("not yet")
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            Dim myform As New frmGasLat
            myform.set_is_a_Tactic(MY_TACTIC_ID)

            myform.iniID(Estacion, _myBCGmap)

            myform.Show(Me)
        Else
            MsgBox("No form for study:" & Country_name)
        End If
    End Sub
    ''' <summary>
    ''' Opens frmQuad1 on the shared map for the current tactic.
    ''' </summary>
    Private Sub AnalizarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalizarToolStripMenuItem.Click
        Dim myform As New frmQuad1
        myform.INI(_myBCGmap)
        myform.set_is_a_Tactic(MY_TACTIC_ID)
        myform.Show(Me)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Run_INI_Convenience_ratings(Me, ToolStripProgressBar1, ToolStripStatusLabel1, MY_TACTIC_ID, False, My.Settings.ATCF, Language) = True Then
        Else
        End If
    End Sub
    ''' <summary>
    ''' Renames the current tactic after confirmation. The new name is rejected when it is empty or
    ''' already used by any tactic; the tree is reloaded whether or not the rename happens.
    ''' </summary>
    Private Sub CambiarNombreToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarNombreToolStripMenuItem1.Click
        Dim table As New DataTable
        If MessageBox.Show(Me, "Are you sure you want to Rename this Tactic?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim x As String = InputBox("Enter new name", "Copying tactic file", Tactic_Name_Exe)
            If x = "" Then
                MsgBox("Invalid file name")
                Exit Sub
            End If
            Try
                ' The name is placed inside a double-quoted SQL literal, so backslashes and double
                ' quotes are escaped first: a"b\c becomes a""b\\c.
                Dim safeName As String = x.Replace("\", "\\").Replace("""", """""")
                ' Uniqueness is checked against every TACTIC_DESC, including the current tactic's
                ' own name, so entering the unchanged name is reported as a duplicate.
                table = BD.queryDataTable("Select * From TACTIC Where TACTIC_DESC=""" & safeName & """;")
                If table.Rows.Count > 0 Then
                    MsgBox("Chosen File Name already exist. Please choose a different name")
                    Exit Sub
                End If

                ' Only TACTIC_DESC changes; TACTIC_ID stays the same, so the rows in other tables
                ' keyed on it still belong to the tactic.
                Sql_Strg = "Update TACTIC SET TACTIC_DESC=""" & safeName & """ WHERE TACTIC_ID=" & MY_TACTIC_ID & ";"
                BD.QueryUpdate(Sql_Strg)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

        table.Dispose()
        Call Load_Tree("TACTIC_DATE")
    End Sub
    ''' <summary>
    ''' Copies the current tactic under a new name: it inserts a TACTIC row with the next id, copies
    ''' the source folders into it, then copies every OUTL_TAC row of the source with the new
    ''' TACTIC_ID. Other tables keyed on TACTIC_ID are not copied.
    ''' </summary>
    Private Sub CopiarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarToolStripMenuItem1.Click
        Dim copySql As String = ""
        Dim sourceTable As New DataTable
        Dim MaxID As New DataTable
        ' An empty entry or Cancel returns an empty string, which skips the copy.
        Dim CONSTR As String = InputBox("Enter new name", "Copying tactic file", Tactic_Name_Exe)
        If CONSTR <> "" Then
            Try
                Dim safeName As String = CONSTR.Replace("\", "\\").Replace("""", """""")
                sourceTable = BD.queryDataTable("Select * From TACTIC Where TACTIC_DESC=""" & safeName & """;")
                If sourceTable.Rows.Count > 0 Then
                    MsgBox("Chosen File Name Already exist. Please choose a different name")
                    Exit Sub
                Else
                    ' The new id is the highest positive TACTIC_ID plus one, or 1 when the table
                    ' is empty; for example, a maximum of 17 gives 18.
                    MaxID = BD.queryDataTable("SELECT Max(TACTIC_ID) AS MaxOfOUTL_ID FROM TACTIC WHERE TACTIC_ID>0;")
                    ' The new row gets the current ApplicationUserID and the name; the following
                    ' self-join update copies level1 and level2 from the source tactic so the copy
                    ' appears in the same folder.
                    BD.QueryInsert("Insert into TACTIC (UserID,TACTIC_ID, TACTIC_DESC) Values (" & ApplicationUserID & "," & NZ(MaxID.Rows(0).Item(0), 0) + 1 & ", """ & safeName & """)")
                    'Copy info 
                    BD.QueryUpdate("update TACTIC, TACTIC as t2 set TACTIC.level1= t2.level1, TACTIC.level2=t2.level2 where TACTIC.tactic_id=" & NZ(MaxID.Rows(0).Item(0), 0) + 1 & " and t2.tactic_id=" & MY_TACTIC_ID)
                    Dim dt As DataTable
                    ' "limit 0" returns no rows but does return the column list, so the INSERT
                    ' follows the table's current columns without listing them by hand.
                    dt = BD.QueryView("Select * from OUTL_TAC limit 0")
                    copySql = "Insert Into OUTL_TAC ( "
                    For Each column As DataColumn In dt.Columns
                        ' The ID column is left out so the database assigns it; the names are
                        ' quoted with backticks.
                        If column.ColumnName <> "ID" Then copySql = copySql & "`" & column.ColumnName & "`" & ","
                    Next
                    ' Strings.Left trims the trailing comma before the SELECT part is added.
                    copySql = Strings.Left(copySql, Len(copySql) - 1) & " ) Select "
                    For Each column As DataColumn In dt.Columns
                        If column.ColumnName = "TACTIC_ID" Then
                            ' In the SELECT list, TACTIC_ID becomes the new id as a literal and
                            ' every other column copies itself. With columns ID, TACTIC_ID and
                            ' OUTL_ID, a source of 5 and a new id of 18, the result is: Insert
                            ' Into OUTL_TAC ( `TACTIC_ID`,`OUTL_ID` ) Select 18,`OUTL_ID` From
                            ' OUTL_TAC Where TACTIC_ID=5;
                            copySql = copySql & MaxID.Rows(0).Item(0) + 1 & ","
                        ElseIf column.ColumnName = "ID" Then
                        Else
                            copySql = copySql & "`" & column.ColumnName & "`" & ","
                        End If
                    Next
                    copySql = Strings.Left(copySql, Len(copySql) - 1) & " From OUTL_TAC Where TACTIC_ID=" & MY_TACTIC_ID & ";"
                    BD.QueryInsert(copySql)
                    ' The tree is reloaded inside the Try, only after a successful copy.
                    Call Load_Tree("TACTIC_DATE")
                    MsgBox("Tactic successfully copied...")
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        sourceTable.Dispose()
        MaxID.Dispose()
    End Sub
    ''' <summary>
    ''' Puts the current outlet on the outlet clipboard and switches the menu from the copy item (6)
    ''' to the paste item (7).
    ''' </summary>
    Private Sub COPYOUTLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COPYEDSToolStripMenuItem.Click
        Mi_MENU.Items(6).Visible = False
        Mi_MENU.Items(7).Visible = True
        ' Both ids are captured now, so the paste reads the source row even if another tactic or
        ' outlet is clicked before pasting.
        OUTL_source = Estacion
        TAC_ID_SOURCE = MY_TACTIC_ID
        StoreCopiedtoClipboard = True
    End Sub
    ''' <summary>
    ''' Deletes one outlet from the current tactic after confirmation; the tree is reloaded
    ''' afterwards in every case.
    ''' </summary>
    Private Sub DeleteOUTLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEDSToolStripMenuItem.Click
        If MessageBox.Show(Me, "Are you sure you want to delete this outlet?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                ' Both OUTL_ID and TACTIC_ID are matched, so the same outlet in other tactics is
                ' untouched.
                BD.QueryUpdate("Delete from OUTL_TAC Where (OUTL_ID=" & Estacion & ") AND (TACTIC_ID=" & MY_TACTIC_ID & ");")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
        Call Load_Tree("TACTIC_DATE")
    End Sub
    ''' <summary>
    ''' Pastes the copied outlet into the current tactic. It checks, in order, that the source row
    ''' still exists, that the target has no outlet at the same coordinates, and that the OUTL_ID is
    ''' free, renumbering instead of refusing only where the rules below allow it. It then copies
    ''' the row with INSERT ... SELECT.
    ''' </summary>
    Private Sub PegarOUTLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PegarEDSToolStripMenuItem.Click
        Dim OutlMaxID As New DataTable
        Dim TACTIC_ID As Integer
        Dim OUTL_ID As Integer
        Dim otable As New DataTable
        Dim InsertTable As New DataTable
        Dim OUTLPastedInTable As New DataTable
        Dim OUTLPastedInTable2 As New DataTable
        Dim MAx_outl_id As Integer
        Dim myfields As String
        ' OUTL_ID may be renumbered below, while OUTL_source keeps the original id that the final
        ' SELECT reads.
        OUTL_ID = OUTL_source
        MAx_outl_id = OUTL_source
        TACTIC_ID = TAC_ID_SOURCE
        otable = BD.queryDataTable("Select TACTIC_ID, outl_id, laty_num, lonx_num, Tac_Type From OUTL_TAC Where OUTL_ID=" & OUTL_ID & " And TACTIC_ID=" & TACTIC_ID)
        If otable.Rows.Count = 0 Then
            MsgBox("Error: Outlet " & OUTL_ID & " no longer exists in the source tactic...Outlet was not pasted.")
            Exit Sub
        End If
        ' Duplicate coordinates are rejected whatever the id, so the same physical location cannot
        ' appear twice in one tactic.
        InsertTable = BD.queryDataTable("Select count(*) From OUTL_TAC Where laty_num=" & otable.Rows(0).Item("laty_num") & " and lonx_num =" & otable.Rows(0).Item("lonx_num") & " And TACTIC_ID=" & MY_TACTIC_ID)
        If InsertTable.Rows(0).Item(0) > 0 Then
            MsgBox("Error: You are trying to add an outlet with duplicate coordinates...Outlet " & OUTL_ID & " was not pasted.")
            Exit Sub
        End If
        If otable.Rows.Count > 0 Then
            ' Tac_Type 2 outlets can be renumbered when their id is taken, but only when the
            ' source id is at or above the model's threshold (90000 for JPCST, 10000 for the
            ' rest); below that the paste is refused.
            If otable.Rows(0).Item("Tac_Type") = 2 Then
                OUTLPastedInTable = BD.queryDataTable("SELECT OUTL_ID FROM OUTL_TAC Where outl_id=" & OUTL_ID & " and TACTIC_ID=" & MY_TACTIC_ID)
                If Utilities.Model = "LAGAS" Or Utilities.Model = "NAGAS" Then
                    If OUTLPastedInTable.Rows.Count > 0 Then
                        If MAx_outl_id >= 10000 Then
                            OutlMaxID = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & MY_TACTIC_ID)
                            ' The new id is the target tactic's highest OUTL_ID plus one; with
                            ' 10050 already present, a collision on 10003 is pasted as 10051.
                            OUTL_ID = OutlMaxID.Rows(0).Item("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Exit Sub
                        End If
                    End If
                ElseIf Model = "JPCST" Then
                    If OUTLPastedInTable.Rows.Count > 0 Then
                        If MAx_outl_id >= 90000 Then
                            OutlMaxID = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & MY_TACTIC_ID)
                            OUTL_ID = OutlMaxID.Rows(0).Item("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Exit Sub
                        End If
                    End If
                Else
                    If OUTLPastedInTable.Rows.Count > 0 Then
                        If MAx_outl_id >= 10000 Then
                            OutlMaxID = BD.queryDataTable("SELECT Max(OUTL_TAC.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & MY_TACTIC_ID)
                            OUTL_ID = OutlMaxID.Rows(0).Item("MaxOfOUTL_ID") + 1
                        Else
                            MsgBox("Error: You are trying to add an outlet that alredy exist in the tactic...Outlet was not pasted.")
                            Exit Sub
                        End If
                    End If

                End If
            Else
                ' Outlets of any other Tac_Type are never renumbered; an existing id stops the
                ' paste.
                OUTLPastedInTable = BD.queryDataTable("SELECT OUTL_ID FROM OUTL_TAC Where outl_id=" & OUTL_ID & " and TACTIC_ID=" & MY_TACTIC_ID)
                If OUTLPastedInTable.Rows.Count > 0 Then
                    MsgBox("Store cannot be added since it already exist in Tactic...")
                    Exit Sub
                End If
            End If
        End If

        Try
            ' The column list is read from an empty result, so the copy follows the table's
            ' current columns.
            OUTLPastedInTable2 = BD.QueryView("select * from OUTL_TAC limit 0")
            myfields = ""
            For Each column As DataColumn In OUTLPastedInTable2.Columns
                ' Each name gets a leading space and a trailing comma, giving a list such as "
                ' TACTIC_ID, OUTL_ID, LATY_NUM". The space-comma form is what the Replace calls
                ' below search for.
                If column.ColumnName <> "ID" Then myfields = myfields & " " & column.ColumnName & ","
            Next
            ' ToUpper makes the names match the upper-case search strings " TACTIC_ID," and "
            ' OUTL_ID," in the Replace calls.
            myfields = myfields.Substring(0, myfields.Length - 1).ToUpper
            ' In the SELECT list, TACTIC_ID and OUTL_ID become literals for the target. With
            ' target tactic 7 and id 120, " TACTIC_ID, OUTL_ID, LATY_NUM" becomes "7,120,
            ' LATY_NUM", while the source row is selected by the original pair.
            BD.QueryInsert("Insert Into OUTL_TAC  (" & myfields & ") " & " Select " & myfields.Replace(" TACTIC_ID,", MY_TACTIC_ID & ",").Replace(" OUTL_ID,", OUTL_ID & ",") & "  From OUTL_TAC where TACTIC_ID=" & TAC_ID_SOURCE & " And OUTL_ID=" & OUTL_source & ";")
            ' After a successful paste the clipboard is cleared and the menu goes back to showing
            ' copy instead of paste.
            OUTL_source = 0
            Mi_MENU.Items(6).Visible = True
            Mi_MENU.Items(7).Visible = False
            StoreCopiedtoClipboard = False
            MsgBox("STORE was added")
        Catch ex As Exception
            MsgBox("error encountered. No able to insert OUTL: " & ex.ToString)
            Exit Sub
        End Try

        Call Load_Tree("TACTIC_DATE")

    End Sub
    ''' <summary>
    ''' Deletes the current tactic after confirmation: its rows in OUTL_TAC, VVSR_TAC, D and CR
    ''' first, then the TACTIC row itself.
    ''' </summary>
    Private Sub EliminarToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarToolStripMenuItem1.Click
        Dim table As New DataTable
        If MessageBox.Show(Me, "Are you sure you want to delete this Tactic?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The dependent tables are cleared before TACTIC so that no rows remain pointing at a
            ' tactic that no longer exists.
            BD.QueryDelete("Delete From OUTL_TAC Where TACTIC_ID=" & MY_TACTIC_ID)
            BD.QueryDelete("Delete From VVSR_TAC Where TACTIC_ID=" & MY_TACTIC_ID)
            BD.QueryDelete("Delete From D Where TACTIC_ID=" & MY_TACTIC_ID)
            BD.QueryDelete("Delete From CR Where TACTIC_ID=" & MY_TACTIC_ID)
            BD.QueryDelete("Delete From TACTIC Where TACTIC_ID=" & MY_TACTIC_ID)
            ' The node saved on right-click is removed directly, without a tree reload.
            TreeView1.Nodes.Remove(Nodetodelete)
        End If
        table.Dispose()
    End Sub
    ''' <summary>
    ''' Sends one message with one file attached and returns an empty string on success or an error
    ''' text, so callers test the result for "" instead of catching exceptions.
    ''' </summary>
    Public Function Send_Email_With_Attachment(ByVal SendTo As String, ByVal SendFrom As String, ByVal Subject As String, ByVal Body As String, ByVal AttachmentPath As String) As String
        Dim eval As Boolean
        Dim from_, to_, subject_, body_ As String
        Dim mailto As System.Text.RegularExpressions.Regex
        Try
            ' Only the recipient is checked against this pattern; IsMatch succeeds when any part
            ' of the string looks like an address.
            mailto = New System.Text.RegularExpressions.Regex("\w+(-+.'\w+)*@\w+(-.\w+)*\.\w+(-.\w+)*")
            from_ = SendFrom
            to_ = SendTo
            subject_ = Subject
            body_ = Body
            eval = mailto.IsMatch(to_)
            If Not (eval) Then Return ("Invalid Email Address.")
            ' Using disposes the message, which also releases the attachment it holds.
            Using Email As New System.Net.Mail.MailMessage(from_, to_, subject_, body_)
                Dim attachments As New System.Net.Mail.Attachment(AttachmentPath)
                Email.Attachments.Add(attachments)
                ' The sender is added as Bcc, so the sender gets a copy of every message sent.
                Email.Bcc.Add(from_)
                Dim SMTP As New System.Net.Mail.SmtpClient
                SMTP.Host = "localhost"
                SMTP.Send(Email)
            End Using
            Return ("")
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Private Sub EmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailToolStripMenuItem.Click
        MsgBox("coming soon to a theather near you...")
    End Sub
    Private Sub Visualizar_Tactica_Click(sender As Object, e As EventArgs) Handles Visualizar_Tactica.Click
        MsgBox("not yet")
    End Sub
    ''' <summary>
    ''' Centers the map on the current outlet; when the row is missing, nothing happens.
    ''' </summary>
    Private Sub MapaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapaToolStripMenuItem.Click
        Dim myoutTable As New DataTable
        Dim row As DataRow
        Dim SqlStrg As String = "SELECT LONX_NUM, LATY_NUM from OUTL_TAC where OUTL_ID= " & Estacion & " and Tactic_ID=" & MY_TACTIC_ID & ";"
        myoutTable = BD.queryDataTable(SqlStrg)
        ' Unlike the left-click handler, this one does not check for zero coordinates.
        If myoutTable.Rows.Count > 0 Then
            row = myoutTable.Rows(0)
            _myBCGmap.Position = New GMap.NET.PointLatLng(Convert.ToDouble(row.Item("LATY_NUM")), Convert.ToDouble(row.Item("LONX_NUM")))
        End If
    End Sub
    ''' <summary>
    ''' Opens frmOnePAGER for the current tactic and outlet; only the LAGAS and NAGAS models have
    ''' this form, and for other models nothing happens.
    ''' </summary>
    Private Sub TacticChangesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TacticChangesToolStripMenuItem.Click
        If Model = "LAGAS" Or Model = "NAGAS" Then
            Dim myform As New frmOnePAGER
            myform.set_is_a_Tactic(MY_TACTIC_ID)
            myform.iniID(Estacion)
            myform.Show(Me)
        End If
    End Sub
    ''' <summary>
    ''' Depth-first search for checked tactic nodes (level 3). Each one adds " TACTIC_ID = n Or" to
    ''' the global gTacticCheckNodeWhere and one to countSelectedTactics.
    ''' </summary>
    Private Sub GetSelectedNodesTactic(ByVal nodes As TreeNodeCollection)
        For Each t As TreeNode In nodes
            If t.Checked = True And t.Level = 3 Then
                gTacticCheckNodeWhere = gTacticCheckNodeWhere & " TACTIC_ID = " & t.Tag & " Or"
                countSelectedTactics += 1
            End If
            ' Recursion reaches level-3 nodes through the root and folder levels; checked nodes at
            ' other levels are skipped.
            Call GetSelectedNodesTactic(t.Nodes)
        Next
    End Sub
    Private Sub PlotarEnMapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PlotarEnMapaToolStripMenuItem.Click
        MsgBox("not yet")
    End Sub
    Private Sub DateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateToolStripMenuItem.Click
        Load_Tree("TACTIC_DATE")
    End Sub
    Private Sub NameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NameToolStripMenuItem.Click
        Load_Tree("TACTIC_DESC")
    End Sub
    Private Sub TacticIDToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TacticIDToolStripMenuItem.Click
        Load_Tree("TACTIC_ID")
    End Sub
    ''' <summary>
    ''' Turning checkboxes on enables multiple selection for the run, location, real and summary
    ''' commands.
    ''' </summary>
    Private Sub OnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnToolStripMenuItem.Click
        TreeView1.CheckBoxes = True
    End Sub
    Private Sub OffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OffToolStripMenuItem.Click
        TreeView1.CheckBoxes = False
    End Sub
    ''' <summary>
    ''' Collects the checked tactics into a WHERE fragment and opens the LOC_VOL chart for them, or
    ''' shows a message when none are checked.
    ''' </summary>
    Private Sub LocationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocationToolStripMenuItem.Click
        gTacticCheckNodeWhere = " ("
        For Each m As TreeNode In TreeView1.Nodes
            GetSelectedNodesTactic(m.Nodes)
        Next
        ' " (" left unchanged means no tactic was checked.
        If gTacticCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
            Exit Sub
        Else
            ' Removes the final "Or": " ( TACTIC_ID = 5 Or TACTIC_ID = 9 Or" becomes " ( TACTIC_ID
            ' = 5 Or TACTIC_ID = 9 )" once the closing parenthesis is added.
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere = gTacticCheckNodeWhere & ")"
            Dim miform As New frmGraphicStrategia
            miform.setWhere(gTacticCheckNodeWhere, "LOC_VOL")
            miform.Show(Me)
        End If
    End Sub
    ''' <summary>
    ''' Same collection as the location chart, but opens frmGraphicStrategia with CALC_VOL.
    ''' </summary>
    Private Sub RealToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RealToolStripMenuItem.Click
        gTacticCheckNodeWhere = " ("
        For Each m As TreeNode In TreeView1.Nodes
            GetSelectedNodesTactic(m.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
            Exit Sub
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere = gTacticCheckNodeWhere & ")"

            Dim miform As New frmGraphicStrategia
            miform.setWhere(gTacticCheckNodeWhere, "CALC_VOL")
            miform.Show(Me)
        End If
    End Sub
    ''' <summary>
    ''' Opens the summary form for the checked tactics, or passes an empty filter to ini_ when none
    ''' are checked.
    ''' </summary>
    Private Sub TacticSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TacticSummaryToolStripMenuItem.Click
        gTacticCheckNodeWhere = " ("
        For Each m As TreeNode In TreeView1.Nodes
            GetSelectedNodesTactic(m.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then
            Dim miform As New FRM_NB_SUMMARY
            miform.ini_("")
            miform.Show(Me)
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere = gTacticCheckNodeWhere & ")"
            Dim miform As New FRM_NB_SUMMARY
            miform.ini_(gTacticCheckNodeWhere)
            miform.Show(Me)
        End If
        ' The global filter is cleared afterwards, so a later command does not see this selection.
        gTacticCheckNodeWhere = ""
    End Sub
    ''' <summary>
    ''' Opens the results chart for the current outlet and tactic.
    ''' </summary>
    Private Sub tsmGraphResults_Click(sender As Object, e As EventArgs) Handles tsmGraphResults.Click
        Dim form As New frmGraphTacticResults
        form.ini_(Estacion, MY_TACTIC_ID)
        form.Show(Me)
    End Sub
    ''' <summary>
    ''' The folder dialog is modal, so the reload runs only after it closes and shows the tactic in
    ''' its new folder.
    ''' </summary>
    Private Sub ChangeFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeFolderToolStripMenuItem.Click
        Dim form As New frmTacticChangeFolder
        form.ini_(Tactic_Name_Exe, MY_TACTIC_ID)
        form.ShowDialog(Me)
        Load_Tree("TACTIC_DATE")
    End Sub
    ''' <summary>
    ''' Runs every checked tactic one after another in tree order, unchecking each as it starts and
    ''' passing True as the fifth argument of Run_INI_Convenience_ratings for batch runs.
    ''' runManyTactis releases the SETTINGS lock once the walk is done.
    ''' </summary>
    Public Sub GetSelectedNodesRun(ByVal nodes As TreeNodeCollection)
        For Each t As TreeNode In nodes
            If t.Checked = True And t.Level = 3 Then
                ' Unchecking first means a tactic is not run twice if the tree is walked again.
                t.Checked = False
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = ToolStripStatusLabel1

                ' The counter is decremented before the run, so it reflects the tactics not yet
                ' started.
                countSelectedTactics -= 1
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = ToolStripStatusLabel1
                ' t.Tag holds TACTIC_ID; a failed run only shows a message and the walk goes on to
                ' the next checked tactic.
                If Run_INI_Convenience_ratings(Me, ToolStripProgressBar1, ToolStripStatusLabel1, t.Tag, True, My.Settings.ATCF, Language) = True Then
                Else
                    MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                End If
            End If
            ' Recursion reaches tactics nested under the root and folder levels.
            Call GetSelectedNodesRun(t.Nodes)
        Next
    End Sub
    ''' <summary>
    ''' Asks for a store count and builds a query for the coordinates of that many top VVSR_TAC rows
    ''' (ref_prod 1, largest diff first) for the current tactic.
    ''' </summary>
    Private Sub ViewAreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewAreaToolStripMenuItem.Click
        Dim diffoutstrt As Integer
        Dim myquery As String
        ' Val turns non-numeric input into 0, which gives "limit 0" and an empty result.
        diffoutstrt = Val(InputBox("Please enter the number of max number Stores"))
        myquery = "Select LATY_NUM, LONX_NUM   From VVSR_TAC  Where(TACTIC_ID = " & MY_TACTIC_ID & ") and ref_prod=1   Order by  diff desc limit " & diffoutstrt
        setareas(myquery)
    End Sub
    ''' <summary>
    ''' Despite the Top60 in its name, this handler calls the 80 percent routine.
    ''' </summary>
    Private Sub ViewAreaTop60ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewAreaTop60ToolStripMenuItem.Click
        ViewAreaTop80(MY_TACTIC_ID)
    End Sub
    ''' <summary>
    ''' Finds how many top rows, taken by diff from largest down, are needed for their running total
    ''' to pass 80 percent of the total negative diff, and builds a coordinate query with that row
    ''' count.
    ''' </summary>
    Public Sub ViewAreaTop80(TACTIC_ID As Integer)
        Dim mytable As New DataTable
        Dim salestot As Single
        Dim salesinc As Single
        ' Sums only negative diffs; NZ turns a null sum into 0 when there are none.
        salestot = NZ(BD.QueryView("select sum(diff)  From VVSR_TAC  Where(TACTIC_ID =" & TACTIC_ID & ") and ref_prod=1 and diff <0 ;").Rows(0).Item(0), 0)
        mytable = BD.QueryView("Select diff   From VVSR_TAC  Where(TACTIC_ID = " & TACTIC_ID & ") and ref_prod=1   Order by  diff desc")
        ' The loss is flipped to a positive target; for example, a sum of -100 gives 100, so the
        ' threshold is 80.
        salestot = salestot * -1
        Dim mycont As Integer = 0
        ' Trace with diffs 50, 30, 20, -100: the running sum reaches 50, then 80 (not above 80),
        ' then 100, which exits with mycont = 2; the increment below makes the limit 3. The loop
        ' never reads the last row.
        Do While mycont < mytable.Rows.Count - 1
            salesinc += mytable.Rows(mycont).Item(0)
            If salesinc > salestot * 0.8 Then Exit Do
            mycont += 1
        Loop
        ' Turns the last zero-based index into a row count for LIMIT.
        mycont += 1
        Dim myquery As String
        ' Same VVSR_TAC filter and order as the sum query, so the first mycont rows are the ones
        ' counted above.
        myquery = "Select LATY_NUM, LONX_NUM   From VVSR_TAC  Where(TACTIC_ID = " & TACTIC_ID & ") and ref_prod=1   Order by  diff desc limit " & mycont
        setareas(myquery)
    End Sub

    Public Sub setareas(query As String)
    End Sub
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        MsgBox("not yet")
    End Sub
    Private Sub ClearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearToolStripMenuItem.Click
        MsgBox("not yet")
    End Sub
    ''' <summary>
    ''' Adds " OUTL_ID = n Or" to gTacticCheckNodeWhere for each checked outlet node (level 4), at
    ''' any depth.
    ''' </summary>
    Private Sub GetSelectedNodesOUTL(ByVal nodes As TreeNodeCollection)
        For Each t As TreeNode In nodes
            If t.Checked = True And t.Level = 4 Then
                gTacticCheckNodeWhere = gTacticCheckNodeWhere & " OUTL_ID = " & t.Tag & " Or"
            End If
            Call GetSelectedNodesOUTL(t.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Sets the check state of a node and of all its descendants, depth-first.
    ''' </summary>
    Private Sub NodosCheckRecursive(ByVal n As TreeNode, check As Boolean)
        n.Checked = check
        For Each nodo As TreeNode In n.Nodes
            NodosCheckRecursive(nodo, check)
        Next
    End Sub
    ''' <summary>
    ''' Cascades a check on a root, folder or tactic to all nodes below it, then shows Run Selected
    ''' only when at least one outlet is checked.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' Setting Checked on children raises AfterCheck again; the flag keeps those nested events
        ' from starting their own cascade.
        If Not flagCheckNode Then
            flagCheckNode = True
            ' Outlet nodes have no children, so they are not cascaded.
            If e.Node.Level <> 4 Then
                NodosCheckRecursive(CType(e.Node, TreeNode), e.Node.Checked)
            End If
            flagCheckNode = False
        End If
        ' The outlet scan is used only as a yes/no test; because checks cascade, a checked tactic
        ' with outlets makes Run Selected appear, while a tactic without outlets does not.
        gTacticCheckNodeWhere = " ("
        For Each m As TreeNode In TreeView1.Nodes
            GetSelectedNodesOUTL(m.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then
            RunSelectedToolStripMenuItem1.Visible = False
        Else
            RunSelectedToolStripMenuItem1.Visible = True
        End If
        ' The global is cleared so that later commands start from an empty filter.
        gTacticCheckNodeWhere = ""
    End Sub
    ''' <summary>
    ''' Applies GetSelectedNodesShowAndSaveTop80 to each root node, then reports completion.
    ''' </summary>
    Private Sub SelectedShowAndSaveTop60ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectedShowAndSaveTop60ToolStripMenuItem.Click
        For Each m As TreeNode In TreeView1.Nodes
            GetSelectedNodesShowAndSaveTop80(m.Nodes)
        Next
        MsgBox("finished")
    End Sub
    ''' <summary>
    ''' Adds the Tag of every descendant of parentNode to the list, in pre-order (each node before
    ''' its children).
    ''' </summary>
    Sub GetAllChildren(ByVal parentNode As TreeNode, ByVal nodes As System.Collections.Generic.List(Of String))
        For Each nodo As TreeNode In parentNode.Nodes
            nodes.Add(nodo.Tag)
            GetAllChildren(nodo, nodes) ' Recursive call. 
        Next
    End Sub
    Private Sub GetSelectedNodesShowAndSaveTop80(ByVal nodes As TreeNodeCollection)
        MsgBox("not yet")
        Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Applies GetSelectedNodesShowAndSaveAll to each root node, then reports completion.
    ''' </summary>
    Private Sub SelectedAllAndSaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectedAllAndSaveToolStripMenuItem.Click

        For Each m As TreeNode In TreeView1.Nodes
            GetSelectedNodesShowAndSaveAll(m.Nodes)
        Next

        MsgBox("finished")


    End Sub
    Private Sub GetSelectedNodesShowAndSaveAll(ByVal nodes As TreeNodeCollection)
        MsgBox("not yet")
    End Sub
    ''' <summary>
    ''' Builds a coordinate query over OUTL for the outlets affected by a tactic and passes it to
    ''' setareas.
    ''' </summary>
    Public Sub ViewAreaAll(TACTIC_ID As Integer)
        Dim myquery As String
        ' The union takes VVSR_TAC outlets for ref_prod 1 whose tactic type abbreviation is not
        ' 'B' or whose diff is nonzero, together with OUTL_TAC outlets of Tac_Type 1 that have
        ' matching base-case and tactic rows; the double DISTINCT subquery removes duplicate ids
        ' before the join to OUTL.
        myquery = "select laty_num, lonx_num " _
         & "from OUTL inner join (select distinct * from(SELECT VVSR_TAC.OUTL_ID " _
         & "FROM (VVSR_TAC INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod)" _
         & " INNER JOIN TAC_DESCRIPTION ON VVSR_TAC.Tac_Type = TAC_DESCRIPTION.Code " _
         & " Where (((TAC_DESCRIPTION.Abbrev<>'B') or (Diff <>0)) and (VVSR_TAC.Ref_Prod=1))" _
         & " AND VVSR_TAC.TACTIC_ID=" & TACTIC_ID & " " _
         & "UNION " _
         & "SELECT VVSR_BaseCase.OUTL_ID FROM (OUTL_TAC INNER JOIN VVSR_BaseCase ON OUTL_TAC.OUTL_ID = VVSR_BaseCase.OUTL_ID)" _
         & "  INNER JOIN VVSR_TAC ON (VVSR_BaseCase.Ref_Prod = VVSR_TAC.Ref_Prod) AND " _
         & "(OUTL_TAC.OUTL_ID = VVSR_TAC.OUTL_ID) AND (OUTL_TAC.TACTIC_ID = VVSR_TAC.TACTIC_ID) Where " _
         & " OUTL_TAC.Tac_Type=1 and VVSR_BaseCase.Ref_Prod=1 AND VVSR_TAC.TACTIC_ID=" & TACTIC_ID & ") as tab1) as tab2 on tab2.OUTL_ID=OUTL.OUTL_ID"
        setareas(myquery)
    End Sub
    ''' <summary>
    ''' Tries to take the shared run lock stored in SETTINGS.RUNNNG_TACTIC. It returns False when
    ''' the flag is already above zero (null counts as 0); otherwise it sets the flag to 1 and
    ''' returns True, and the caller must clear it when the run ends.
    ''' </summary>
    Public Function verifyRunningTactic() As Boolean
        'check if already running tactic
        If NZ(BD.QueryView("select RUNNNG_TACTIC from SETTINGS").Rows(0).Item(0), 0) > 0 Then
            MsgBox("Either another user may be running a tactic on this market, or you were running a tactic and ended abruptly." & vbCrLf & " Please wait a couple of minutes untill that process finishes and try again, or " & vbCrLf & "you may Unlock the system by pressing on the Lock button." & vbCrLf & "Thanks for your patience...")
            Return False
        End If
        ' The read and the update are two separate statements.
        BD.QueryUpdate("Update SETTINGS set RUNNNG_TACTIC=1")
        Return True
    End Function
    ''' <summary>
    ''' Batch run of the checked tactics: takes the SETTINGS lock, counts the checked tactics from
    ''' zero, then hands over to runManyTactis.
    ''' </summary>
    Private Sub RunSelectedToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RunSelectedToolStripMenuItem1.Click
        messageError = ""
        If MessageBox.Show(Me, "Do you want to run these tactics?  ", "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            If verifyRunningTactic() = False Then Exit Sub
            ' The counter is reset here because GetSelectedNodesTactic only adds to it, and other
            ' commands also run that scan.
            countSelectedTactics = 0
            gTacticCheckNodeWhere = " ("
            For Each m As TreeNode In TreeView1.Nodes
                GetSelectedNodesTactic(m.Nodes)
            Next
            ' gTacticCheckNodeWhere is built as a side effect of the count but is not read on this
            ' path.
            runManyTactis()
        End If
    End Sub
    ''' <summary>
    ''' Runs the checked tactics when the count is above zero, then in both branches clears the
    ''' SETTINGS lock, clears the shared progress fields and reports Finished.
    ''' </summary>
    Public Sub runManyTactis()
        ' With nothing checked, the lock taken by verifyRunningTactic is still released.
        If countSelectedTactics = 0 Then
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            Cursor.Current = Cursors.Default
            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            MsgBox("Finished")
        Else
            ' GetSelectedNodesRun walks the tree and runs each checked tactic it finds.
            For Each m As TreeNode In TreeView1.Nodes
                GetSelectedNodesRun(m.Nodes)
            Next

            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            MsgBox("Finished")
        End If
    End Sub
    ''' <summary>
    ''' Reloads the tree in date order.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Load_Tree("TACTIC_DATE")
    End Sub
    ''' <summary>
    ''' Opens frmViewTactic on the map for the selected node, only when it is a tactic node (level
    ''' 3).
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        If TreeView1.SelectedNode IsNot Nothing AndAlso TreeView1.SelectedNode.Level = 3 Then
            Archivo_Source = TreeView1.SelectedNode.Text
            Dim myform As New frmViewTactic
            ' The Tag holds TACTIC_ID; Archivo_Source is set to the tactic name just before the
            ' form opens.
            myform._INI(_myBCGmap, CInt(TreeView1.SelectedNode.Tag), 255)
            myform.Show()
        End If

    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        MsgBox("Not yet")
    End Sub
    ''' <summary>
    ''' Toolbar version of run: it acts on the selected tactic node instead of the right-clicked
    ''' one, with the same confirmation and lock.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        If TreeView1.SelectedNode IsNot Nothing AndAlso TreeView1.SelectedNode.Level = 3 Then
            If MessageBox.Show(Me, "Do you want to run " & TreeView1.SelectedNode.Text, "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If verifyRunningTactic() = False Then Exit Sub
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = ToolStripStatusLabel1
                ' The TACTIC_ID comes from the selected node's Tag, not from MY_TACTIC_ID, so it
                ' can differ from the last right-clicked tactic.
                If Run_INI_Convenience_ratings(Me, ToolStripProgressBar1, ToolStripStatusLabel1, CInt(TreeView1.SelectedNode.Tag), False, My.Settings.ATCF, Language) = True Then

                Else
                    MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the override dialog modally for the current tactic id and name.
    ''' </summary>
    Private Sub DistanceOverrideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmDistanceOverride.Click
        Dim myfrm As New tacticCROverride
        myfrm.Ini_(MY_TACTIC_ID, Tactic_Name_Exe)
        myfrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the market-analysis tree for the current tactic on the same map and main window.
    ''' </summary>
    Private Sub MarketAnalisysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketAnalisysToolStripMenuItem.Click
        Dim myfrm As New TreeViewCSTtactic
        myfrm.INI(_myBCGmap, _mymainForm)
        myfrm.Ini_(MY_TACTIC_ID, Tactic_Name_Exe)
        myfrm.Show(Me)

    End Sub
    ''' <summary>
    ''' Deletes every CR row for the current tactic, without confirmation.
    ''' </summary>
    Private Sub DistanceFlushToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmDistanceFlush.Click
        Call BD.QueryDelete("delete from CR where tactic_id=" & MY_TACTIC_ID)
        MsgBox("Done")
    End Sub
    ''' <summary>
    ''' IComparer for TreeView sorting: only siblings whose parent is lNodeToSort are compared, by
    ''' text multiplied by lSortOrder (1 ascending, -1 descending); every other pair gets 1.
    ''' </summary>
    Friend Class TreeViewNodeComparer
        Implements System.Collections.IComparer
        ''' <summary>
        ''' Multiplier applied to String.Compare; -1 reverses the order.
        ''' </summary>
        Dim lSortOrder As Integer
        ''' <summary>
        ''' Parent node whose direct children this comparer orders.
        ''' </summary>
        Dim lNodeToSort As TreeNode


        Sub New(ByVal t As TreeNode)
            lSortOrder = 1
            Me.lSortOrder = 1
            Me.lNodeToSort = t
        End Sub
        ''' <summary>
        ''' After the first line the field is 1, so the check passes and lSortOrder ends up equal to
        ''' the sortOrder argument.
        ''' </summary>
        Sub New(ByVal sortOrder As Integer, ByVal t As TreeNode)
            lSortOrder = 1
            If Not lSortOrder = 0 AndAlso Not lSortOrder = 0 Then
                lSortOrder = sortOrder
            Else
                lSortOrder = 1 'Setting a default is considered best practice.
            End If

            Me.lNodeToSort = t
        End Sub

        ''' <summary>
        ''' Example: under lNodeToSort with sort order 1, "Alpha" against "Beta" gives
        ''' String.Compare(...) &lt; 0, so Alpha sorts first; with -1 the order is reversed.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim result As Integer = 0 'Default is equal,
            Dim TreeNodeX As TreeNode = CType(x, TreeNode)
            Dim TreeNodeY As TreeNode = CType(y, TreeNode)

            'Do not proceed if we don't have any parents (yes can happen with multiple roots).

            If TreeNodeX.Parent Is Nothing Or TreeNodeY.Parent Is Nothing Then
                ' Root nodes have no parent, so any pair involving one returns 1 without comparing
                ' texts.
                result = 1
                Return result
            End If

            'Proceed to sorting according to our Sort Order and our treenode.
            If TreeNodeX.Parent.Equals(TreeNodeY.Parent) And TreeNodeX.Parent.Equals(Me.lNodeToSort) Then
                ' String.Compare uses the current culture and is case-sensitive.
                result = CType(Me.lSortOrder * String.Compare(TreeNodeX.Text, TreeNodeY.Text), Integer)
            Else
                result = 1
            End If
            Return result
        End Function
    End Class
End Class
