' Builds, themes and fills the form's multi-column tactic tree. On form load, TEST_Load picks a
' color scheme from the application color in Utilities, creates six fresh column objects and calls
' Load_TREE with the first sort order. Load_TREE clears the tree and queries TACTIC with the
' caller's ORDER BY into dt_TacList. It then re-adds the shared root node and the columns, styles
' the columns, sets loadingTree and calls Load_tree_Nodes. Load_tree_Nodes builds Level1 folders,
' Level2 subfolders, tactics and their outlets under the root, filling side columns with
' sub-items. The right-click handler chooses a context menu by node level and copies the node's
' Tag and Text into form fields such as Local_Active_TACTIC_ID.
Option Explicit On
Imports System
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Drawing
Imports Syncfusion.Collections
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Tools.XPMenus
Imports Syncfusion.ComponentModel
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView



Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm
#Region "Loading"
    Private Sub TEST_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        ' Only three exact application colors are handled; any other color leaves the designer
        ' defaults for the tree, status strip and tool strip unchanged.
        If Utilities.DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246) Then 'blue
            Me.MultiColumnTreeView1.Style = Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.MultiColumnVisualStyle.Office2007Blue
            Me.StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Blue
            Me.ToolStrip2.BackColor = Color.FromArgb(187, 212, 246)
            Me.MultiColumnTreeView1.Office2007ScrollBarsColorScheme = Syncfusion.Windows.Forms.Office2007ColorScheme.Blue
        ElseIf Utilities.DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
            ' This branch sets no tree Style. Instead it paints the selected row light gray, while
            ' the other two branches set an Office2007 style.
            Me.StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Silver
            Me.ToolStrip2.BackColor = Color.FromArgb(202, 207, 217)
            Me.MultiColumnTreeView1.Office2007ScrollBarsColorScheme = Syncfusion.Windows.Forms.Office2007ColorScheme.Silver
            Me.MultiColumnTreeView1.SelectedNodeBackground = New BrushInfo(Color.LightGray)
        ElseIf Utilities.DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113) Then 'black 
            Me.ToolStrip2.BackColor = Color.FromArgb(113, 113, 113)
            Me.StatusStripEx1.OfficeColorScheme = Syncfusion.Windows.Forms.Tools.ToolStripEx.ColorScheme.Black
            Me.MultiColumnTreeView1.Style = Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.MultiColumnVisualStyle.Office2007
            Me.MultiColumnTreeView1.Office2007ScrollBarsColorScheme = Syncfusion.Windows.Forms.Office2007ColorScheme.Black

        End If

        ' Clears columns the designer may have added, so that only the six columns built in this
        ' file are shown.
        If Me.MultiColumnTreeView1.Columns.Count > 0 Then
            Me.MultiColumnTreeView1.Columns.Clear()
        End If
        ' imageList1 is the image source for the root, folder, tactic and outlet images that
        ' Load_TREE and Load_tree_Nodes look up with Key_Num.
        imageList1 = Utilities.photoList
        ' Only the first row of PRODS is read, and without a check, so PRODS must hold at least
        ' one row or loading stops here.
        Dim dt As DataTable = BD.queryDataTable("Select CLIENT_NAME  From PRODS;")
        Client_Name1 = NZ(dt.Rows(0).Item(0), "")
        ' The tsmTA item is only ever made visible here. For other users it keeps its designer
        ' visibility.
        If ApplicationEmpresaUser = "DORVANEX" Then
            tsmTA.Visible = True
        End If
        With Me.MultiColumnTreeView1
            .LeftImageList = Utilities.photoList
            .Size = New System.Drawing.Size(18, 18)
            .HeaderHeight = 40


            .BackgroundColor = New BrushInfo(Utilities.Get_Theme_Color)


            .ShowOptionButtons = False
            .ShowLines = True
            .ShowRootLines = False
            .ThemesEnabled = True
            .GridOfficeScrollBars = OfficeScrollBars.None
            .BorderStyle = BorderStyle.FixedSingle
            .ThemesEnabled = False
            .SmartSizeBox = False
            .FullRowSelect = True
        End With
        ' New column objects are created on each load. Load_TREE adds these same instances to the
        ' tree and Set_Treeview_columns styles them, so they must exist before Load_TREE runs.
        treeColumnAdv1 = New MultiColumnTreeView.TreeColumnAdv()
        treeColumnAdv2 = New MultiColumnTreeView.TreeColumnAdv()
        treeColumnAdv3 = New MultiColumnTreeView.TreeColumnAdv()
        treeColumnAdv4 = New MultiColumnTreeView.TreeColumnAdv()
        treeColumnAdv5 = New MultiColumnTreeView.TreeColumnAdv()
        treeColumnAdv6 = New MultiColumnTreeView.TreeColumnAdv()

        ' The first build sorts tactics by TACTIC_DATE. The argument goes straight into the ORDER
        ' BY of the TACTIC query.
        Load_TREE("TACTIC_DATE")
        TS_btn_search_Next.Visible = False
        Try
            ' Errors here, such as an empty SETTINGS table, are swallowed, and the migrate menu
            ' item then keeps its designer visibility. It is hidden only when the setting reads
            ' back empty.
            Dim ddt As String = NZ(BD.QueryView("Select MIGRATE_TACTIC_FROM from SETTINGS").Rows(0).Item(0), "")
            If ddt = "" Then
                MigrateSelectedToolStripMenuItem.Visible = False
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Styles the six column objects that Load_TREE has already added. Column one holds the node
    ''' text, and the sub-items that Load_tree_Nodes adds fill the remaining columns by position:
    ''' ID, Name, Tac Type, Tac Description, Tactic Status.
    ''' </summary>
    Private Sub Set_Treeview_columns()
        With treeColumnAdv1
            .Highlighted = False
            .Text = "Tactics"
            .Width = 300
            .HelpText = "Tactics"
            .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Utilities.Get_Theme_Color(), Utilities.Get_Theme_Color())
            .AreaBackground = New BrushInfo(GradientStyle.Vertical, Utilities.Get_Theme_Color(), Color.Snow)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Border3DStyle = Border3DStyle.Etched
        End With
        With treeColumnAdv2
            .HelpText = "DORVANEX or TACTIC ID"
            .Highlighted = False
            .Text = "ID"
            .Width = 60
            ' Compares against the same application color that selects the Silver scheme in
            ' TEST_Load. For that scheme only, the ID header blends from gray instead of the theme
            ' color.
            If Utilities.DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217) Then
                .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Color.Gray, Utilities.Get_Theme_Color())
            Else
                .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Utilities.Get_Theme_Color(), Utilities.Get_Theme_Color())
            End If
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Border3DStyle = Border3DStyle.Etched
            .HorizontalAlignment = StringAlignment.Center
            .AreaBackground = New BrushInfo(GradientStyle.Vertical, Color.Transparent, Color.Snow)
        End With
        With treeColumnAdv3
            .HelpText = "Name"
            .Highlighted = False
            .Text = "Name"
            .Width = 180
            .AreaBackground = New BrushInfo(GradientStyle.Vertical, Utilities.Get_Theme_Color(), Color.Snow)
            .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Utilities.Get_Theme_Color(), Color.Snow)
            .BorderStyle = BorderStyle.FixedSingle
            .HorizontalAlignment = StringAlignment.Center
            .HorizontalAlignment = StringAlignment.Center
        End With
        With treeColumnAdv4
            .HelpText = "Tac Type"
            .Highlighted = False
            .Text = "Tac" & vbCrLf & "Type"
            .HorizontalAlignment = StringAlignment.Center
            .Width = 40
            .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Utilities.Get_Theme_Color(), Color.Snow)
            .BorderStyle = BorderStyle.FixedSingle
            .BorderColor = Get_Theme_Color()
            .HorizontalAlignment = StringAlignment.Center
        End With
        With treeColumnAdv5
            .BorderSingle = ButtonBorderStyle.Solid
            .HelpText = "Tac Description"
            .Highlighted = False
            .Text = "Tac Description"
            .Width = 250
            .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Utilities.Get_Theme_Color(), Color.Snow)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .HorizontalAlignment = StringAlignment.Center
        End With
        With treeColumnAdv6
            .HelpText = "Tactic Status"
            .Highlighted = False
            .Text = "Tactic Status"
            .Width = 250
            .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Utilities.Get_Theme_Color(), Color.Snow)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .HorizontalAlignment = StringAlignment.Center
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree. orderby is inserted as raw SQL into the ORDER BY clause, for
    ''' example "TACTIC_DATE" from TEST_Load.
    ''' </summary>
    Private Sub Load_TREE(ByVal orderby As String)
        Try
            ' root is a reused form field rather than a new node, so its old children must be
            ' cleared here. Otherwise, re-adding it below would keep the previous folders and
            ' duplicate them.
            If Me.MultiColumnTreeView1.Nodes.Count > 0 Then
                Me.MultiColumnTreeView1.Nodes(0).Nodes.Clear()
            End If
            Me.MultiColumnTreeView1.Nodes.Clear()
            ' Columns are removed and added again below, so repeated reloads do not pile up
            ' duplicate columns.
            Me.MultiColumnTreeView1.Columns.Clear()



            ' BCGuser is only ever set here, never cleared. For DORVANEX users it keeps whatever
            ' value the field already holds.
            If ApplicationEmpresaUser <> "DORVANEX" Then
                BCGuser = " and level1 <> 'DORVANEX PROD' and level1 <> 'DORVANEX_PROD'"
            End If

            ' dt_TacList is kept on the form. Load_tree_Nodes filters it per folder pair for the
            ' tactic rows, so this query must run before the node build.
            dt_TacList = BD.queryDataTable("Select * FROM TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by " & orderby)

            With root
                .LeftImage = imageList1.Images(Key_Num("DORVANEXLogo", 0))
                .Text = Market_Name
                .Height = 40
                ' Tag "0" marks the root. Folder nodes carry their level name as Tag, tactics
                ' their TACTIC_ID and outlets their OUTL_ID.
                .Tag = "0"
            End With
            Me.MultiColumnTreeView1.Nodes.AddRange(New MultiColumnTreeView.TreeNodeAdv() {root})

            With Me.MultiColumnTreeView1
                .SelectedNode = Me.MultiColumnTreeView1.Nodes(0)
                .Columns.AddRange(New MultiColumnTreeView.TreeColumnAdv() {treeColumnAdv1, treeColumnAdv2, treeColumnAdv3, treeColumnAdv4, treeColumnAdv5, treeColumnAdv6})
                .ShowCheckBoxes = True
                .Nodes(0).Expanded = False
            End With
            ' Styling runs after the AddRange because it changes the same column instances that
            ' the tree now holds.
            Set_Treeview_columns()

            ' Load_tree_Nodes builds only while this flag is set and clears it at once, so it
            ' fills the tree once for each Load_TREE call.
            loadingTree = True

            Call Load_tree_Nodes()
            ' Collapsing and then expanding the root leaves it expanded once the four levels
            ' beneath it exist.
            Me.MultiColumnTreeView1.Nodes(0).Expanded = False
            Me.MultiColumnTreeView1.Nodes(0).Expanded = True
            root.ShowPlusMinus = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds every level at once from three queries plus dt_TacList. Child rows are matched in
    ''' memory with DataTable.Select instead of one query per node.
    ''' </summary>
    Private Sub Load_tree_Nodes()
        Try
            If loadingTree Then
                loadingTree = False
                Dim dt_OutlTAc As New DataTable
                ' All outlet-tactic rows are loaded once and later filtered by TACTIC_ID for each
                ' tactic node.
                dt_OutlTAc = BD.queryDataTable("Select TACTIC_ID, OUTL_ID, Outl_name, P1_BR_NAME, Suburb, TAC_TYPE, TACTIC_DESC, QC_ERRORS, P3_BR_NAME FROM OUTL_TAC WHERE TACTIC_ID>0 ;")
                Dim condition As String = ""

                ' Both folder queries reuse BCGuser, so the folders hidden here match the tactics
                ' left out of dt_TacList in Load_TREE.
                Dim dtlevel1 As DataTable = BD.queryDataTable("Select distinct Level1 FROM TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by Level1;")
                Dim dtLevel2 As DataTable = BD.queryDataTable("Select distinct Level1, Level2 FROM TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by Level1,Level2;")

                ' ImageList2 supplies the right-side images. Index 0 of it is the QC marker used
                ' on outlet rows below.
                Me.MultiColumnTreeView1.RightImageList = Me.ImageList2

                ' An error inside the build shows a message box and stops adding further nodes.
                ' Nodes added before the error stay in the tree.
                Try
                    For Each _level1 As DataRow In dtlevel1.Rows

                        Dim treeNodeAdv1 As New TreeNodeAdv(_level1.Item("Level1").ToString)

                        With treeNodeAdv1
                            .Tag = _level1.Item("Level1").ToString
                            .OpenImage = imageList1.Images(Key_Num("FOLDER_OPEN", 0))
                            .Height = 30
                            .ClosedImage = imageList1.Images(Key_Num("FOLDER", 0))
                            .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                        End With
                        root.Nodes.Add(treeNodeAdv1)


                        ' LEVEL 2
                        For Each _level2 As DataRow In dtLevel2.Select("level1='" & _level1.Item("Level1").ToString().Replace("'", "''") & "'", "Level2")

                            Dim treeNodeAdv2 As New TreeNodeAdv(_level2.Item("Level2").ToString)
                            With treeNodeAdv2
                                .Tag = _level2.Item("Level2")
                                .ClosedImage = imageList1.Images(Key_Num("SUBFOLDER", 0))
                                .OpenImage = imageList1.Images(Key_Num("SUBFOLDER_OPEN", 0))
                                .Height = 30
                                .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                            End With
                            treeNodeAdv1.Nodes.Add(treeNodeAdv2)

                            'LEVEL 3
                            For Each _leve3 As DataRow In dt_TacList.Select("level1='" & _level2.Item("Level1").ToString().Replace("'", "''") & "' and level2='" & _level2.Item("Level2").ToString().Replace("'", "''") & "'")
                                Dim treeNodeAdv3 As New TreeNodeAdv(_leve3.Item("TACTIC_DESC").ToString)
                                With treeNodeAdv3
                                    ' The tactic ID in Tag is what the right-click handler later
                                    ' copies into Local_Active_TACTIC_ID.
                                    .Tag = _leve3.Item("TACTIC_ID")
                                    .Height = 30
                                    ' RAN is converted to Boolean. A null RAN cannot convert, so
                                    ' it raises and ends the build through the inner handler.
                                    If _leve3.Item("RAN") Then
                                        .LeftImage = imageList1.Images(Key_Num("WORLDLA", 0))
                                    Else
                                        .LeftImage = imageList1.Images(Key_Num("UNRAN_TACTIC", 0))
                                    End If
                                    .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                End With
                                treeNodeAdv2.Nodes.Add(treeNodeAdv3)

                                Dim SBI As New TreeNodeAdvSubItem
                                With SBI
                                    .Text = _leve3.Item("TACTIC_ID")
                                    .HelpText = SBI.Text
                                    .Alignment = StringAlignment.Center
                                    .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                End With

                                ' SBI2 and SBI3 leave the Name and Tac Type columns blank on
                                ' tactic rows. Their tooltips, like SBI4's, reuse SBI.Text, the
                                ' tactic ID.
                                Dim SBI2 As New TreeNodeAdvSubItem
                                With SBI2
                                    .Text = ""
                                    .HelpText = SBI.Text
                                    .Alignment = StringAlignment.Center
                                    .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                End With

                                Dim SBI3 As New TreeNodeAdvSubItem
                                With SBI3
                                    .Text = ""
                                    .HelpText = SBI.Text
                                    .Alignment = StringAlignment.Center
                                    .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                End With

                                Dim SBI4 As New TreeNodeAdvSubItem
                                With SBI4
                                    ' On tactic rows RUN_ERROR goes in the fourth sub-item, which
                                    ' lines up with the Tac Description column.
                                    .Text = NZ(_leve3.Item("RUN_ERROR"), "")
                                    .HelpText = SBI.Text
                                    .Alignment = StringAlignment.Center
                                    .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                End With

                                treeNodeAdv3.SubItems.AddRange(New TreeNodeAdvSubItem() {SBI, SBI2, SBI3, SBI4})

                                'LEVEL 4   OUTLETS
                                For Each dr As DataRow In dt_OutlTAc.Select("TACTIC_ID=" & _leve3.Item("TACTIC_ID") & "")

                                    Dim treeNodeAdv4 As New TreeNodeAdv(dr("OUTL_ID").ToString)
                                    With treeNodeAdv4
                                        ' The column name is built from Active_Product. For
                                        ' example, 1 gives P1_BR_NAME. Only P1_BR_NAME and
                                        ' P3_BR_NAME are selected above, so any other product
                                        ' number raises on this lookup and stops the build.
                                        .LeftImage = imageList1.Images(Key_Num(NZ(dr("P" & Active_Product & "_BR_NAME"), ""), 1))
                                        ' A positive QC_ERRORS count puts ImageList2's first image
                                        ' on the right of the outlet node. A null count counts as
                                        ' zero, and the node then gets no right image.
                                        If NZ(dr("QC_ERRORS"), 0) > 0 Then
                                            treeNodeAdv4.RightImageIndices = {0}
                                        Else
                                            treeNodeAdv4.RightImage = Nothing
                                        End If
                                        ' OUTL_ID in Tag is what the right-click handler copies
                                        ' into Local_Estacion.
                                        .Tag = dr("OUTL_ID").ToString
                                        .Height = 25
                                        .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                    End With
                                    treeNodeAdv3.Nodes.Add(treeNodeAdv4)


                                    Dim SBI_4_1 As New TreeNodeAdvSubItem
                                    With SBI_4_1
                                        .Text = dr.Item("OUTL_ID")
                                        .HelpText = SBI_4_1.Text
                                        .Alignment = StringAlignment.Center
                                        .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                    End With

                                    Dim SBI_4_2 As New TreeNodeAdvSubItem
                                    SBI_4_2 = New TreeNodeAdvSubItem With {
                                             .Text = dr("OUTL_NAME").ToString,
                                             .Alignment = StringAlignment.Center,
                                             .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                         }
                                    SBI_4_2.HelpText = SBI_4_2.Text

                                    Dim SBI_4_3 As New TreeNodeAdvSubItem
                                    With SBI_4_3
                                        ' A null TAC_TYPE is passed to Tac_Des as 0.
                                        .Text = Tac_Des(NZ(dr.Item("TAC_TYPE"), 0))
                                        .Alignment = StringAlignment.Center
                                        .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                    End With
                                    SBI_4_3.HelpText = SBI_4_3.Text

                                    Dim SBI_4_4 As New TreeNodeAdvSubItem
                                    With SBI_4_4
                                        .Text = NZ(dr("TACTIC_DESC"), "")
                                        .Alignment = StringAlignment.Center
                                        .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                    End With
                                    SBI_4_4.HelpText = SBI_4_4.Text

                                    Dim SBI_4_5 As New TreeNodeAdvSubItem
                                    With SBI_4_5
                                        .Background = New BrushInfo(GradientStyle.BackwardDiagonal, Get_Theme_Color(), Color.Snow)
                                    End With
                                    ' For example, QC_ERRORS = 3 shows "3 QC error(s) and/or
                                    ' warning(s) found" in the Tactic Status column, with the
                                    ' marker image and a fix-it tooltip.
                                    If NZ(dr("QC_ERRORS"), 0) > 0 Then
                                        SBI_4_5.RightImageIndices = {0}
                                        SBI_4_5.Text = dr("QC_ERRORS").ToString & " QC error(s) and/or warning(s) found"
                                        SBI_4_5.HelpText = "There are Quality Control Errors and Warnings.  Please fix if possible."
                                    Else
                                        SBI_4_5.RightImage = Nothing
                                        SBI_4_5.Text = ""
                                    End If
                                    treeNodeAdv4.SubItems.AddRange(New TreeNodeAdvSubItem() {SBI_4_1, SBI_4_2, SBI_4_3, SBI_4_4, SBI_4_5})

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

        End Try
    End Sub
    ''' <summary>
    ''' Every node is already built by Load_tree_Nodes, so nothing is loaded on expand. The handler
    ''' neither cancels the event nor adds nodes, whether or not the node was expanded before.
    ''' </summary>
    Private Sub MultiColumnTreeView1_BeforeExpand(sender As System.Object, e As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeViewAdvCancelableNodeEventArgs) Handles MultiColumnTreeView1.BeforeExpand

        Dim tn As TreeNodeAdv
        Try
            tn = e.Node
            If (tn.ExpandedOnce) Then Exit Sub
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Chooses the tree's context menu for the clicked node and records that node's data in form
    ''' fields. Any level not matched below, such as 3, keeps the blank menu set first.
    ''' </summary>
    Private Sub MCTV_DORVANEX_RightClick_Handle(ByVal RclikedNode As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv)
        Me.MultiColumnTreeView1.ContextMenuStrip = BlankContextMenuStrip1

        ' The trade-area item is shown only for DORVANEX users and hidden for everyone else.
        If ApplicationEmpresaUser = "DORVANEX" Then
            TradeAreaDefinitionSelectedToolStripMenuItem.Visible = True
        Else
            TradeAreaDefinitionSelectedToolStripMenuItem.Visible = False
        End If

        ' Levels 0 to 2 offer only the sort-order menu.
        If RclikedNode.Level = 0 Or RclikedNode.Level = 1 Or RclikedNode.Level = 2 Then
            Me.MultiColumnTreeView1.ContextMenuStrip = menuOrderBy
        ElseIf RclikedNode.Level = 4 Then
            Me.MultiColumnTreeView1.ContextMenuStrip = TACTIC_MENU
            ' On a tactic node, Text is the tactic description and Tag is the TACTIC_ID set in
            ' Load_tree_Nodes.
            Tactic_Name_Exe = RclikedNode.Text
            Local_Active_TACTIC_ID = RclikedNode.Tag
            ' Paste is offered only while a store is held on the clipboard. The item keys match its name exactly (Mono compares them with case).
            If StoreCopiedtoClipboard Then
                TACTIC_MENU.Items("Paste_TSM").Visible = True
            Else
                TACTIC_MENU.Items("Paste_TSM").Visible = False
            End If
            ' The same node is stored as both the node to delete and the tactic folder node.
            Nodetodelete = RclikedNode
            Tactic_Folder_Node = RclikedNode
        ElseIf RclikedNode.Level = 5 Then 'OUTLETS
            ' On an outlet node the parent is its tactic, so the tactic ID and name come from the
            ' parent, and the node's own Tag gives the outlet ID.
            Local_Active_TACTIC_ID = RclikedNode.Parent.Tag
            Local_Estacion = RclikedNode.Tag
            Tactic_Name_Exe = RclikedNode.Parent.Text
            Me.MultiColumnTreeView1.ContextMenuStrip = OUTLET_MENU
        ElseIf RclikedNode.Level = 0 Then
        End If

    End Sub


#End Region

End Class
