' Copies tactics and their outlet rows from a source database schema, named in
' SETTINGS.MIGRATE_TACTIC_FROM, into the current database's TACTIC and OUTL_TAC tables, placing
' them under a folder and subfolder the user picks. On load the form reads that schema name into
' _from_BD and fills the folder combo from the current database. Load_TREE then builds a bare root
' node and forces an expand, so BeforeExpand fills the whole tree in one pass: root, Level1
' folders, Level2 subfolders, tactics, then outlets. Checking a node cascades to its children
' through AfterCheck, with flagCheckNode guarding against nested cascades. Button5 walks the
' checked Level 4 nodes and calls migrate for each; migrate assigns a new TACTIC_ID and rebuilds
' each outlet row column by column, and two search handlers highlight matching tactic
' descriptions.
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

Public Class frmMigrate

    Private treeColumnAdv1 As TreeColumnAdv
    Private treeColumnAdv2 As TreeColumnAdv
    Private treeColumnAdv3 As TreeColumnAdv
    Private treeColumnAdv4 As TreeColumnAdv
    Private treeColumnAdv5 As TreeColumnAdv
    Private treeColumnAdv6 As TreeColumnAdv
    Dim Tactic_Name_Exe As String = ""
    Dim StoreCopiedtoClipboard As Boolean = False
    ''' <summary>
    ''' Extra WHERE text appended to the TACTIC queries in Load_TREE and BeforeExpand; it stays
    ''' empty for DORVANEX users, so they see every folder.
    ''' </summary>
    Dim BCGuser As String = ""
    Public Nodetodelete As TreeNodeAdv
    Private _myBCGmap As GMap.NET.WindowsForms.GMapControl
    Private _mymainForm As DORVANEX_MAINFORM_2020
    Private _imagelist As ImageList
    Private _combEds As ToolStripComboBox
    Private _tbAutoComplete As DataTable

    Private OUTL_source As Double
    Private TAC_ID_SOURCE As Integer
    Private messageError As String = ""
    ''' <summary>
    ''' Labels for OUTL_TAC.TAC_TYPE, indexed 0 to 3. The language is fixed when the form instance
    ''' is created, so a later change of Language does not affect an open form.
    ''' </summary>
    Private Tac_Des() As String = If(UCase(Language) = "SPANISH", {"Base", "Cambio", "Nueva Estación", "Cierre"}, {"Base", "Alter", "NB", "Closure"})
    ''' <summary>
    ''' Schema name of the source database, concatenated unquoted in front of .TACTIC and .OUTL_TAC,
    ''' so source tables are read as schema-qualified tables over the same BD connection used for
    ''' the target.
    ''' </summary>
    Dim _from_BD As String
    Private Local_Active_TACTIC_ID As Integer = 0
    Private Local_Estacion As Integer = 0
    ''' <summary>
    ''' The single top-level node, kept as a field and re-added by each Load_TREE call; its Text
    ''' shows the source schema and BeforeExpand rebuilds its children.
    ''' </summary>
    Private root As New TreeNodeAdv()

    ''' <summary>
    ''' winny is stored in a DORVANEX_MAINFORM_2020 field. The assignment converts it at run time
    ''' and throws if the form is of another type.
    ''' </summary>
    Sub _INI(mymap As GMap.NET.WindowsForms.GMapControl, winny As Form, IL As ImageList, CBoEDS As ToolStripComboBox, tbComplete As DataTable)
        _myBCGmap = mymap
        _mymainForm = winny
        _imagelist = IL
        _combEds = CBoEDS
        _tbAutoComplete = tbComplete

    End Sub
    ''' <summary>
    ''' Order matters: the six column objects must exist before Load_TREE adds them to the tree, and
    ''' they are styled afterwards, which still takes effect because the tree holds the same
    ''' instances. The folder combo lists folders of the current database, which Button5 uses as the
    ''' destination.
    ''' </summary>
    Private Sub TEST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        imageList1 = photoList
        FillComboBox(cboFolder, BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")

        Try
            ' NZ turns a NULL setting into an empty string. An empty value or a failing query (for
            ' example no SETTINGS row, where Rows(0) throws) cancels and closes the form.
            _from_BD = NZ(BD.QueryView("select MIGRATE_TACTIC_FROM from SETTINGS").Rows(0).Item(0), "")
            If _from_BD = "" Then
                MsgBox("Contact admin to config the database to migrate tactics.")
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox("Contact admin to config the database to migrate tactics.")
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End Try


        With MultiColumnTreeView1
            .LeftImageList = photoList
            .Size = New System.Drawing.Size(20, 20)
            .HeaderHeight = 40
            .BackgroundColor = New Syncfusion.Drawing.BrushInfo(Color.LightSteelBlue)
            .ShowOptionButtons = False
            .ShowLines = True
            .ShowRootLines = False

            .BackColor = Color.LightSteelBlue
        End With

        treeColumnAdv1 = New TreeColumnAdv()
        treeColumnAdv2 = New TreeColumnAdv()
        treeColumnAdv3 = New TreeColumnAdv()
        treeColumnAdv4 = New TreeColumnAdv()
        treeColumnAdv5 = New TreeColumnAdv()
        treeColumnAdv6 = New TreeColumnAdv()

        Load_TREE("TACTIC_DATE")

        treeColumnAdv1.Highlighted = False
        treeColumnAdv1.Text = "Tactics"
        treeColumnAdv1.Width = 300
        treeColumnAdv1.HelpText = "Tactics"
        treeColumnAdv1.Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Color.LightSteelBlue, Color.LightSteelBlue)
        treeColumnAdv1.AreaBackground = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, Color.LightSteelBlue, Color.Snow)
        treeColumnAdv1.BorderStyle = BorderStyle.FixedSingle

        With treeColumnAdv2
            .HelpText = "DORVANEX or TACTIC ID"
            .Highlighted = False
            .Text = "ID"
            .Width = 60
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
            .Border3DStyle = Border3DStyle.Etched
            .HorizontalAlignment = StringAlignment.Center
        End With

        With treeColumnAdv3
            .HelpText = "Name"
            .Highlighted = False
            .Text = "Name"
            .Width = 180
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
            .HorizontalAlignment = StringAlignment.Center
        End With

        With treeColumnAdv4
            .HelpText = "Tac Type"
            .Highlighted = False
            .Text = "Tac" + vbCrLf + "Type"
            .HorizontalAlignment = StringAlignment.Center
            .Width = 40
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
        End With

        With treeColumnAdv5
            .HelpText = "Tac Description"
            .Highlighted = False
            .Text = "Tac Description"
            .Width = 250
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
        End With

        With treeColumnAdv6
            .HelpText = "Tactic Status"
            .Highlighted = False
            .Text = "Tactic Status"
            .Width = 250
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
        End With


    End Sub

    ''' <summary>
    ''' Prepares a value for use inside a single-quoted SQL literal: backslashes and single quotes
    ''' are doubled, so O'Brien\x becomes O''Brien\\x. Nothing converts to an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub cboFolder_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboFolder.SelectedValueChanged
        ' While the combo is being bound, SelectedValue can briefly be the bound DataRowView
        ' instead of the Level1 text, so the event is ignored until a real value arrives.
        If TypeOf cboFolder.SelectedValue Is DataRowView Then Exit Sub
        ' Subfolders are read from the current database's TACTIC table. LIKE without wildcards
        ' acts as an equality test here, except that % or _ inside a folder name also match other
        ' names.
        FillComboBox(cboSubfolder, BD.QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 AND Level1 like '" & SqlText(cboFolder.SelectedValue) & "' and level2 <> '' order by Level2"), True, "")
    End Sub
    ''' <summary>
    ''' Source tactics read by Load_TREE. BeforeExpand filters this table in memory per folder and
    ''' subfolder instead of querying once per subfolder.
    ''' </summary>
    Dim dt_TacList As DataTable
    Private Client_Name1 As String = ""
    ''' <summary>
    ''' Resets the tree to just the root and arms lazy loading: loadingTree is set, then the root is
    ''' collapsed and expanded, which raises BeforeExpand to build everything below it. orderby is
    ''' placed verbatim after ORDER BY in the tactic query, and any exception is shown in a message
    ''' box.
    ''' </summary>
    Private Sub Load_TREE(ByVal orderby As String)

        Try
            ' root is a reused field, so its old children must be cleared before the top-level
            ' nodes are removed; otherwise re-adding root would bring back the previous tree.
            If MultiColumnTreeView1.Nodes.Count > 0 Then MultiColumnTreeView1.Nodes(0).Nodes.Clear()
            MultiColumnTreeView1.Nodes.Clear()
            MultiColumnTreeView1.Columns.Clear()

            ' Users outside DORVANEX do not see either spelling of the production folder. The same
            ' filter is applied to every TACTIC query built from BCGuser.
            If ApplicationEmpresaUser <> "DORVANEX" Then BCGuser = " and level1 <> 'DORVANEX PROD' and level1 <> 'DORVANEX_PROD'"
            ' All columns of the source TACTIC table are kept; BeforeExpand reads TACTIC_DESC,
            ' TACTIC_ID, RAN, RUN_ERROR, level1 and level2 from it.
            dt_TacList = BD.queryDataTable("Select * FROM " & _from_BD & ".TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by " & orderby)

            With root
                .LeftImage = imageList1.Images(Key_Num("DORVANEXLogo", 0))
                .Text = _from_BD
                .Height = 40
                ' Unlike the other levels, the root carries no name or ID in its Tag.
                .Tag = ""
            End With
            MultiColumnTreeView1.Nodes.AddRange(New TreeNodeAdv() {root})
            With MultiColumnTreeView1


                .SelectedNode = MultiColumnTreeView1.Nodes.Item(0)

                ' The first column shows each node's Text, and the other five show its SubItems in
                ' order.
                .Columns.AddRange(New TreeColumnAdv() {treeColumnAdv1, treeColumnAdv2, treeColumnAdv3, treeColumnAdv4, treeColumnAdv5, treeColumnAdv6})
                .ShowCheckBoxes = True
                .Nodes.Item(0).Expanded = False
            End With


            ' Clears ExpandedOnce up to four levels down so the guard at the top of BeforeExpand
            ' does not skip the next expand; after the clear above only root remains, so in
            ' practice only root is reset.
            Dim index As Integer
            For index = 0 To MultiColumnTreeView1.Nodes.Count - 1
                MultiColumnTreeView1.Nodes.Item(index).ExpandedOnce = False

                Dim indexY As Integer
                For indexY = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes.Count - 1
                    MultiColumnTreeView1.Nodes.Item(index).Nodes(indexY).ExpandedOnce = False

                    Dim indexZ As Integer
                    For indexZ = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes(indexY).Nodes.Count - 1
                        MultiColumnTreeView1.Nodes.Item(index).Nodes(indexY).Nodes(indexZ).ExpandedOnce = False


                        Dim indexM As Integer
                        For indexM = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes(indexY).Nodes(indexZ).Nodes.Count - 1
                            MultiColumnTreeView1.Nodes.Item(index).Nodes(indexY).Nodes(indexZ).Nodes(indexM).ExpandedOnce = False
                        Next

                    Next
                Next

            Next
            ' Tells BeforeExpand that the next expansion must build the full tree; the
            ' collapse-then-expand toggle below raises it, because ExpandedOnce was just cleared.
            loadingTree = True

            MultiColumnTreeView1.Nodes(0).Expanded = False
            MultiColumnTreeView1.Nodes(0).Expanded = True
            root.ShowPlusMinus = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the whole tree below the root in one pass, the first time it runs after Load_TREE,
    ''' and does nothing on later expansions. Three queries supply the data: all source outlet rows,
    ''' the distinct Level1 values and the distinct Level1/Level2 pairs. The latter two reuse
    ''' BCGuser, so hidden folders are skipped, and tactics and outlets are then matched in memory
    ''' with DataTable.Select.
    ''' </summary>
    Private Sub MultiColumnTreeView1_BeforeExpand(sender As Object, e As TreeViewAdvCancelableNodeEventArgs) Handles MultiColumnTreeView1.BeforeExpand

        Try
            ' A node that was already expanded once keeps its children; this stops a second build
            ' from adding duplicates.
            If e.Node.ExpandedOnce Then
                Exit Sub
            End If

            If loadingTree Then
                ' Cleared first, so only one expansion per Load_TREE call builds the tree.
                loadingTree = False
                Dim dt_TacOutl As New DataTable

                dt_TacOutl = BD.queryDataTable("Select TACTIC_ID, OUTL_ID, Outl_name, P1_BR_NAME, Suburb, TAC_TYPE, TACTIC_DESC, QC_ERRORS FROM " & _from_BD & ".OUTL_TAC WHERE TACTIC_ID>0" & " order by TACTIC_ID,OUTL_ID ;")


                Dim py As String = ""
                Dim dt_level1 As DataTable = BD.queryDataTable("Select distinct Level1 FROM " & _from_BD & ".TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by Level1;")
                Dim dt_level12 As DataTable = BD.queryDataTable("Select distinct Level1, Level2 FROM " & _from_BD & ".TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by Level1,Level2;")

                Try
                    Dim row_each_1 As DataRow

                    For Each row_each_1 In dt_level1.Rows()
                        Dim treeNodeA1 As New TreeNodeAdv(row_each_1.Item("Level1").ToString)
                        With treeNodeA1
                            .Tag = row_each_1.Item("Level1").ToString
                            .OpenImage = imageList1.Images(Key_Num("FOLDER", 0))
                            .Height = 30
                            .ClosedImage = imageList1.Images(Key_Num("FOLDER_OPEN", 0))
                        End With

                        root.Nodes.Add(treeNodeA1)

                        Dim drR As DataRow()
                        ' Single quotes in folder names are doubled to keep the DataTable filter
                        ' expression valid, e.g. O'Neil becomes level1='O''Neil'.
                        drR = dt_level12.Select("level1='" & row_each_1.Item("Level1").ToString().Replace("'", "''") & "'", "Level2")
                        Dim DC_level2 As DataRow
                        For Each DC_level2 In drR
                            Dim treeNodeA2 = New TreeNodeAdv(DC_level2.Item("Level2").ToString)
                            With treeNodeA2
                                .Tag = DC_level2.Item("Level2")
                                .ClosedImage = imageList1.Images(Key_Num("SUBFOLDER", 0))
                                .OpenImage = imageList1.Images(Key_Num("SUBFOLDER_OPEN", 0))
                                .Height = 30
                            End With

                            treeNodeA1.Nodes.Add(treeNodeA2)
                            ' Tactics come from dt_TacList, which BCGuser already filtered, so
                            ' each tactic appears only under its own folder and subfolder pair.
                            Dim DRT() As DataRow = dt_TacList.Select("level1='" & DC_level2.Item("Level1").ToString().Replace("'", "''") & "' and level2='" & DC_level2.Item("Level2").ToString().Replace("'", "''") & "'")

                            For Each rowTact In DRT
                                Dim treeNodeA3 As New TreeNodeAdv(rowTact.Item("TACTIC_DESC").ToString)

                                With treeNodeA3
                                    ' Tag holds the TACTIC_ID, which is read back when checked
                                    ' nodes are collected for migration.
                                    .Tag = rowTact.Item("TACTIC_ID")
                                    .Height = 30
                                    ' RAN is used as a Boolean that picks one of two images.
                                    If (rowTact.Item("RAN")) Then
                                        .LeftImage = imageList1.Images(Key_Num("WORLDLA", 0))
                                    Else
                                        .LeftImage = imageList1.Images(Key_Num("UNRAN_TATIC", 0))
                                    End If
                                End With

                                treeNodeA2.Nodes.Add(treeNodeA3)


                                ' Subitems fill the ID, Name, Tac Type and Tac Description
                                ' columns. For a tactic, Name and Tac Type stay blank, RUN_ERROR
                                ' appears under Tac Description, and Tactic Status is left empty.
                                Dim treeSubItemAR As New TreeNodeAdvSubItem()
                                With treeSubItemAR
                                    .Text = rowTact.Item("TACTIC_ID")
                                    .HelpText = treeSubItemAR.Text
                                    .Alignment = StringAlignment.Center
                                End With

                                Dim treeSubItemAR2 As New TreeNodeAdvSubItem()
                                With treeSubItemAR2
                                    .Text = ""
                                    .HelpText = treeSubItemAR.Text
                                    .Alignment = StringAlignment.Center
                                End With

                                Dim treeSubItemAR3 As New TreeNodeAdvSubItem()
                                With treeSubItemAR3
                                    .Text = ""
                                    .HelpText = treeSubItemAR.Text
                                    .Alignment = StringAlignment.Center
                                End With

                                Dim treeSubItemAR4 As New TreeNodeAdvSubItem()
                                With treeSubItemAR4
                                    .Text = rowTact.Item("RUN_ERROR").ToString
                                    .HelpText = treeSubItemAR.Text
                                    .Alignment = StringAlignment.Center
                                End With


                                treeNodeA3.SubItems.AddRange(New TreeNodeAdvSubItem() {treeSubItemAR, treeSubItemAR2, treeSubItemAR3, treeSubItemAR4})

                                ' TACTIC_ID is numeric, so it goes into the filter without quotes;
                                ' each outlet row lands under its own tactic.
                                Dim drOUT() As DataRow = dt_TacOutl.Select("TACTIC_ID=" & rowTact.Item("TACTIC_ID") & "")

                                For Each RowOutl In drOUT
                                    Dim treeNodeA5 As New TreeNodeAdv(RowOutl.Item("OUTL_ID").ToString)

                                    With treeNodeA5
                                        .LeftImage = imageList1.Images(Key_Num(RowOutl.Item("P1_BR_NAME"), 1))
                                        If RowOutl.Item("QC_ERRORS") > 0 Then
                                            .RightImage = Nothing
                                        Else
                                            .RightImage = Nothing
                                        End If
                                        .Tag = RowOutl.Item("OUTL_ID").ToString
                                        .Height = 25
                                    End With

                                    treeNodeA3.Nodes.Add(treeNodeA5)


                                    ' Only the variable is reused: the tactic's subitems were
                                    ' already attached above, so assigning a new object does not
                                    ' change them.
                                    treeSubItemAR = New TreeNodeAdvSubItem()
                                    With treeSubItemAR
                                        .Text = RowOutl.Item("OUTL_ID")
                                        .HelpText = treeSubItemAR.Text
                                        .Alignment = StringAlignment.Center
                                    End With

                                    Dim treeSubItemAR51B As New TreeNodeAdvSubItem()
                                    treeSubItemAR51B = New TreeNodeAdvSubItem() With {.Text = RowOutl.Item("OUTL_NAME").ToString}
                                    treeSubItemAR51B.HelpText = treeSubItemAR51B.Text

                                    ' A NULL TAC_TYPE falls back to index 0. An index outside 0 to
                                    ' 3 throws, and the inner Catch then stops building the
                                    ' remaining folders.
                                    Dim treeSubItemAR52 As New TreeNodeAdvSubItem() With {.Text = Tac_Des(NZ(RowOutl.Item("TAC_TYPE"), 0))}
                                    treeSubItemAR52.HelpText = treeSubItemAR52.Text

                                    Dim treeSubItemAR53 As New TreeNodeAdvSubItem() With {.Text = NZ(RowOutl.Item("TACTIC_DESC"), "")}
                                    treeSubItemAR53.HelpText = treeSubItemAR53.Text

                                    Dim treeSubItemAR54 As New TreeNodeAdvSubItem()
                                    ' Only a positive QC_ERRORS count fills the Tactic Status
                                    ' column; a count of 3, for example, gives "3 QC error(s)
                                    ' and/or warning(s) found".
                                    If RowOutl.Item("QC_ERRORS") > 0 Then
                                        With treeSubItemAR54
                                            .Text = RowOutl.Item("QC_ERRORS").ToString + " QC error(s) and/or warning(s) found"
                                            .HelpText = "There are Quality Control Errors and Warnings.  Please fix if possible."
                                        End With
                                    Else
                                        treeSubItemAR54.RightImage = Nothing
                                        treeSubItemAR54.Text = ""
                                    End If

                                    ' The five subitems map to ID, Name, Tac Type, Tac Description
                                    ' and Tactic Status.
                                    treeNodeA5.SubItems.AddRange(New TreeNodeAdvSubItem() {treeSubItemAR, treeSubItemAR51B, treeSubItemAR52, treeSubItemAR53, treeSubItemAR54})


                                Next
                            Next
                        Next

                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try


            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a WHERE fragment from the checked Level 4 nodes and hands it to frmAutoTactics2. With
    ''' tags 5 and 9, the text grows to " ( OUTL_ID = 5 Or OUTL_ID = 9 Or"; cutting the last two
    ''' characters and adding ")" gives " ( OUTL_ID = 5 Or OUTL_ID = 9 )". If nothing matched, the
    ''' string is still " (" and a message is shown instead.
    ''' </summary>
    Private Sub AutomaticTacticSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs)
        gTacticCheckNodeWhere = " ("
        'searches trhough the nodes till it finds one that is selected
        Dim dummyNode As TreeNodeAdv
        For Each dummyNode In MultiColumnTreeView1.Nodes
            GetSelectedNodesOUTL(dummyNode.Nodes)
        Next
        If gTacticCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere = gTacticCheckNodeWhere + ")"
            Dim openO As New frmAutoTactics2
            openO.Ini_(gTacticCheckNodeWhere)
            openO.Show()
        End If
    End Sub
    ''' <summary>
    ''' Depth-first walk over every descendant that appends to the shared gTacticCheckNodeWhere, so
    ''' callers must seed it with " (" first.
    ''' </summary>
    Private Sub GetSelectedNodesOUTL(ByVal nodes As TreeNodeAdvCollection)
        For Each nOUTL As TreeNodeAdv In nodes
            If nOUTL.Checked And nOUTL.Level = 4 Then
                gTacticCheckNodeWhere = gTacticCheckNodeWhere + " OUTL_ID = " & nOUTL.Tag & " Or"
            End If
            GetSelectedNodesOUTL(nOUTL.Nodes)
        Next
    End Sub
    ''' <summary>
    ''' Sets the check state on n and all its descendants. Each assignment raises AfterCheck again,
    ''' and the flagCheckNode guard there keeps those nested events from starting their own
    ''' cascades.
    ''' </summary>
    Private Sub NodosCheckRecursive(n As TreeNodeAdv, ByVal check As Boolean)
        n.Checked = check
        For Each an As TreeNodeAdv In n.Nodes
            NodosCheckRecursive(an, check)
        Next
    End Sub
    ''' <summary>
    ''' The flag is set only by the outermost event, so a cascade runs once per user click, and the
    ''' nested AfterCheck events go straight to the selection walk below.
    ''' </summary>
    Private Sub MultiColumnTreeView1_AfterCheck(sender As Object, e As TreeNodeAdvEventArgs) Handles MultiColumnTreeView1.AfterCheck
        If Not flagCheckNode Then
            flagCheckNode = True
            ' node level 4 only check the current tactic, all other nodes check/uncheck all children 
            If Not e.Node.Level = 4 Then
                NodosCheckRecursive(e.Node, e.Node.Checked)
            End If
            flagCheckNode = False
        End If
        gTacticCheckNodeWhere = " ("
        ' searches through all the nodes till it finds one that is checked 
        Dim d As TreeNodeAdv
        For Each d In MultiColumnTreeView1.Nodes
            GetSelectedNodesOUTL(d.Nodes)
        Next
        gTacticCheckNodeWhere = ""
    End Sub
    ''' <summary>
    ''' True means the next BeforeExpand builds the full tree. It starts True and is set again by
    ''' each Load_TREE call.
    ''' </summary>
    Dim loadingTree As Boolean = True
    ''' <summary>
    ''' Re-entrancy guard for AfterCheck while NodosCheckRecursive changes child check states.
    ''' </summary>
    Private flagCheckNode As Boolean = False
    ''' <summary>
    ''' Counts the tactics passed to migrate. This form only increments it, so the count accumulates
    ''' across Button5 clicks.
    ''' </summary>
    Public countSelectedTactics As Integer = 0
    ''' <summary>
    ''' Pre-order walk of a standard WinForms TreeNode that appends each descendant's Tag, parent
    ''' before its children; the Tag of parentNode itself is not added.
    ''' </summary>
    Public Sub GetAllChildren(ByVal parentNode As TreeNode, ByVal nodes As List(Of String))
        For Each node As TreeNode In parentNode.Nodes
            nodes.Add(node.Tag)
            GetAllChildren(node, nodes)
        Next
    End Sub
    ''' <summary>
    ''' Collapses the children before the node itself, so a node that is expanded again shows its
    ''' subtree collapsed.
    ''' </summary>
    Private Sub CollapseNode(ByVal node As TreeNodeAdv)

        ' Recursive call to all children of the passed node
        For Each childNode As TreeNodeAdv In node.Nodes
            CollapseNode(childNode)
        Next

        ' Collapse this node
        node.Expanded = False

    End Sub
    ''' <summary>
    ''' Shows an empty search box; DoEvents lets the box repaint before the handler returns.
    ''' </summary>
    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs)
        SearchTextBox1.Text = ""
        SearchTextBox1.Visible = True
        StatusStripPanelItem1.Visible = True
        SearchTextBox1.BackColor = Color.LightBlue
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Runs the search only on Enter (character 13); other keys go through to the text box. The
    ''' body matches the Search_TS_BTN handler below, so change both together.
    ''' </summary>
    Private Sub TBLogin_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles SearchTextBox1.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        If KeyAscii = 13 Then
            Try
                ' Text shorter than two characters is ignored, which also covers an empty box.
                If SearchTextBox1.Text = "" Or SearchTextBox1.Text.Length < 2 Then Exit Sub

                MultiColumnTreeView1.BeginUpdate()

                Dim tempNode As TreeNodeAdv
                ' Collapsing everything first means only branches that contain a match end up
                ' expanded.
                MultiColumnTreeView1.CollapseAll()
                Dim index As Integer
                ' The four nested loops reach root, folder, subfolder and tactic. Only tactic
                ' nodes, whose Text is TACTIC_DESC, are compared; outlets are never searched.
                For index = 0 To MultiColumnTreeView1.Nodes.Count - 1
                    Dim indexY As Integer
                    For indexY = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes.Count - 1
                        Dim indexZ As Integer
                        For indexZ = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes.Item(indexY).Nodes.Count - 1

                            Dim indexM As Integer
                            For indexM = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes.Item(indexY).Nodes.Item(indexZ).Nodes.Count - 1
                                ' Like with * on both sides, once both sides are upper-cased, is a
                                ' case-insensitive contains test: typing ab matches LAB TEST.
                                ' Characters such as ?, # and [ in the search text act as Like
                                ' pattern symbols.
                                Dim lookForText As String = "*" & SearchTextBox1.Text & "*"
                                tempNode = MultiColumnTreeView1.Nodes.Item(index).Nodes.Item(indexY).Nodes.Item(indexZ).Nodes.Item(indexM)

                                If MultiColumnTreeView1.Nodes.Item(index).Nodes.Item(indexY).Nodes.Item(indexZ).Nodes.Item(indexM).Text.ToString.ToUpper Like lookForText.ToUpper Then

                                    ' Each match becomes the selected node, so after the loop the
                                    ' selection rests on the last match. The match is painted
                                    ' orange, and its subfolder, folder and root are expanded.
                                    MultiColumnTreeView1.SelectedNode = tempNode
                                    MultiColumnTreeView1.SelectedNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(Color.Orange)
                                    tempNode.Parent.Expand()
                                    tempNode.Parent.Parent.Expand()
                                    MultiColumnTreeView1.Nodes(index).Expand()

                                Else
                                    ' Repainting non-matches clears any orange left from an
                                    ' earlier search.
                                    tempNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(Color.AliceBlue)

                                    If tempNode.Expanded Then CollapseNode(tempNode)
                                End If
                            Next
                        Next
                    Next
                Next
                ' EndUpdate pairs with BeginUpdate above, so all the style changes appear in one
                ' repaint.
                MultiColumnTreeView1.EndUpdate()
                MultiColumnTreeView1.Refresh()

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try

        End If
    End Sub
    ''' <summary>
    ''' Clicking Search_TS_BTN runs the same search as pressing Enter in the box; keep both bodies
    ''' in step when changing the match rules.
    ''' </summary>
    Private Sub SearchTextBox1_TextChanged(sender As Object, e As EventArgs) Handles Search_TS_BTN.Click
        Try
            If SearchTextBox1.Text = "" Or SearchTextBox1.Text.Length < 2 Then Exit Sub

            MultiColumnTreeView1.BeginUpdate()

            Dim tempNode As TreeNodeAdv
            MultiColumnTreeView1.CollapseAll()
            Dim index As Integer
            For index = 0 To MultiColumnTreeView1.Nodes.Count - 1
                Dim indexY As Integer
                For indexY = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes.Count - 1
                    Dim indexZ As Integer
                    For indexZ = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes.Item(indexY).Nodes.Count - 1

                        Dim indexM As Integer
                        For indexM = 0 To MultiColumnTreeView1.Nodes.Item(index).Nodes.Item(indexY).Nodes.Item(indexZ).Nodes.Count - 1
                            Dim lookForText As String = "*" & SearchTextBox1.Text & "*"
                            tempNode = MultiColumnTreeView1.Nodes.Item(index).Nodes.Item(indexY).Nodes.Item(indexZ).Nodes.Item(indexM)

                            If MultiColumnTreeView1.Nodes.Item(index).Nodes.Item(indexY).Nodes.Item(indexZ).Nodes.Item(indexM).Text.ToString.ToUpper Like lookForText.ToUpper Then

                                MultiColumnTreeView1.SelectedNode = tempNode
                                MultiColumnTreeView1.SelectedNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(Color.Orange)
                                tempNode.Parent.Expand()
                                tempNode.Parent.Parent.Expand()
                                MultiColumnTreeView1.Nodes(index).Expand()

                            Else
                                tempNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(Color.AliceBlue)

                                If tempNode.Expanded Then CollapseNode(tempNode)
                            End If
                        Next
                    Next
                Next

            Next
            MultiColumnTreeView1.EndUpdate()
            MultiColumnTreeView1.Refresh()

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Walks all descendants and calls migrate for each checked Level 4 node, using its Tag as the
    ''' source TACTIC_ID. The to_bd argument is passed into migrate's from_BD, so it names the
    ''' schema that rows are read from.
    ''' </summary>
    Private Sub GetSelectedNodesMigrateTactic(ByVal nodes As TreeNodeAdvCollection, ByVal folder As String, ByVal subfolder As String, ByVal to_bd As String)
        For Each nTactic As TreeNodeAdv In nodes
            If nTactic.Checked And nTactic.Level = 4 Then

                migrate(nTactic.Tag, folder, subfolder, to_bd)
                countSelectedTactics += 1
            End If
            GetSelectedNodesMigrateTactic(nTactic.Nodes, folder, subfolder, to_bd)
        Next
    End Sub

    ''' <summary>
    ''' Copies one source tactic and its outlet rows into the current database. The tactic row is
    ''' copied with INSERT ... SELECT over a fixed column list. Outlet rows are rebuilt column by
    ''' column, and only columns present in both OUTL_TAC tables are copied.
    ''' </summary>
    Sub migrate(ByVal tacId As String, ByVal folder As String, ByVal subfolder As String, ByVal from_BD As String)
        ' The new id is the current database's highest TACTIC_ID plus one. An empty table yields
        ' NULL, which NZ turns into 0, so the first id is 1. Each call reads the maximum again, so
        ' tactics migrated in one click get successive ids.
        Dim NEW_TACTIC_ID As Integer = NZ(BD.QueryView("select max(TACTIC_ID) from  TACTIC").Rows(0).Item(0), 0) + 1
        ' Folder and subfolder are replaced by the user's choice and Ran is reset to 0. tacId is
        ' concatenated unquoted, as a number.
        BD.QueryInsert("insert into  TACTIC(TACTIC_ID,TACTIC_DESC,TACTIC_DATE,LEVEL1,LEVEL2,Ran,UserID,ROUTING_METHOD,VOLUME_LIMIT,RUN_ERROR) " & _
                       " select " & NEW_TACTIC_ID & ",TACTIC_DESC,TACTIC_DATE,'" & SqlText(folder) & "','" & SqlText(subfolder) & "',0,UserID,ROUTING_METHOD,VOLUME_LIMIT,RUN_ERROR from " & from_BD & ".TACTIC where TACTIC_ID=" & tacId)

        Dim OUTL_TAC_table As DataTable = BD.QueryView("select * from  " & from_BD & ".OUTL_TAC where TACTIC_ID=" & tacId)
        ' Read only for its column list, which decides which source columns are carried over.
        Dim OTN_table As DataTable = BD.QueryView("Select * from  OUTL_TAC where TACTIC_ID=" & NEW_TACTIC_ID)


        For Each RowTAC As DataRow In OUTL_TAC_table.Rows
            Dim SQLINSERT As String = " insert into OUTL_TAC ("
            Dim SQLVALUES As String = "  "

            For Each COL_NAME As DataColumn In OUTL_TAC_table.Columns
                ' TACTIC_ID is always rewritten to the new id instead of being copied.
                If COL_NAME.ColumnName = "TACTIC_ID" Then
                    SQLINSERT += "`" + COL_NAME.ColumnName + "`,"
                    SQLVALUES += NEW_TACTIC_ID & ","
                Else
                    Dim exist As Boolean = False
                    ' Column names are compared case-insensitively; a source column missing from
                    ' the target is left out of both lists.
                    For Each COL_OTN As DataColumn In OTN_table.Columns
                        If COL_OTN.ColumnName.ToUpper = COL_NAME.ColumnName.ToUpper Then
                            exist = True
                        End If
                    Next
                    If exist = True Then
                        'the column exist in the new BD
                        SQLINSERT += "`" + COL_NAME.ColumnName + "`,"

                        ' Select Case True takes the first branch whose type name matches;
                        ' System.Int32, for example, hits the first case.
                        Select Case True
                            Case COL_NAME.DataType.ToString.Contains("Int") Or COL_NAME.DataType.ToString.Contains("Byte")
                                ' NULL integers are written as 0 rather than NULL.
                                SQLVALUES += NZ(RowTAC(COL_NAME.ColumnName), 0) & ","
                            Case COL_NAME.DataType.ToString.Contains("Double") Or COL_NAME.DataType.ToString.Contains("Decimal")
                                ' Invariant culture keeps "." as the decimal mark, so 3.5 is
                                ' written 3.5 even where the local culture would write 3,5.
                                SQLVALUES += Convert.ToString(NZ(RowTAC(COL_NAME.ColumnName), 0), System.Globalization.CultureInfo.InvariantCulture) & ","
                            Case COL_NAME.DataType.ToString.Contains("Single")
                                SQLVALUES += Convert.ToString(NZ(RowTAC(COL_NAME.ColumnName), 0), System.Globalization.CultureInfo.InvariantCulture) & ","
                            Case COL_NAME.DataType.ToString.Contains("Boolean")
                                ' Booleans become 1 or 0; NULL stays NULL.
                                SQLVALUES += If(IsDBNull(RowTAC(COL_NAME.ColumnName)), "NULL", If(CBool(RowTAC(COL_NAME.ColumnName)), "1", "0")) & ","
                            Case COL_NAME.DataType.ToString.Contains("TimeSpan")
                                SQLVALUES += If(IsDBNull(RowTAC(COL_NAME.ColumnName)), "NULL", "'" & RowTAC(COL_NAME.ColumnName).ToString & "'") & ","
                            Case COL_NAME.DataType.ToString.Contains("String")
                                SQLVALUES += "'" & SqlText(NZ(RowTAC(COL_NAME.ColumnName), "")) & "',"
                            Case COL_NAME.DataType.ToString.Contains("DateTime")
                                ' A NULL date is replaced by the current time before it is passed
                                ' through AssembleDateTime.
                                SQLVALUES += "'" & AssembleDateTime(NZ(RowTAC(COL_NAME.ColumnName), Now())) & "',"
                            Case Else
                                MsgBox("This data type isnt set up, please contact admin")
                        End Select
                    Else
                        'the column doesnt exist in the new BD
                    End If
                End If
            Next
            ' Drops the trailing comma from each list: with TACTIC_ID 57 and OUTL_ID 12, the
            ' statement becomes insert into OUTL_TAC (`TACTIC_ID`,`OUTL_ID`) values ( 57,12).
            SQLINSERT = SQLINSERT.Substring(0, SQLINSERT.Length - 1) & ") values ( "
            SQLVALUES = SQLVALUES.Substring(0, SQLVALUES.Length - 1) & ")"
            BD.QueryInsert(SQLINSERT & " " & SQLVALUES)
        Next
    End Sub

    ''' <summary>
    ''' Migrates each checked Level 4 node's tactic into the folder and subfolder texts of the two
    ''' combos, so a name typed into a combo is used just like one picked from its list. The
    ''' confirmation appears whether or not any node was checked.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        For Each node As TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesMigrateTactic(node.Nodes, cboFolder.Text, cboSubfolder.Text, _from_BD)
        Next

        MsgBox("Tactics have been moved...")
    End Sub


End Class
