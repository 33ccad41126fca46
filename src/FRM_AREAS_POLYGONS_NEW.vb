' Shows the AREAS table as a tree of Level1 folders, Level2 subfolders and area leaves, and draws
' the checked areas as filled polygons on a GMap control. Loading rebuilds the tree from the
' database. Before it clears the tree it records which folders were open, and it reopens them
' afterwards. Checking a folder checks everything under it. The Load button turns the checked
' leaves into an OR filter in zones, which LoadArea then uses to query coordinates and colours. A
' right-click on a leaf stores its AREA_ID in Clicked_Polygon_Node, and each context-menu handler
' reads that field to edit, rename, delete, recolour, count, export or open analysis forms on that
' area. INI must run before any handler that uses the map or the main form.
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers


Public Class FRM_AREAS_POLYGONS_NEW
    ''' <summary>
    ''' Loading recreates the first three column objects on every call and adds them to the tree as
    ''' the name, Area ID and outlet-count columns.
    ''' </summary>
    Private treeColumnAdv1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Private treeColumnAdv2 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Private treeColumnAdv3 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv
    Private treeColumnAdv4 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv

    ''' <summary>
    ''' Record of which nodes were open, filled by GetSelectedNodesToStayOpen before the tree is
    ''' rebuilt. nodeNivel1 holds Level1 texts, nodeNivel2 holds parent and child text pairs in rows
    ''' 0 and 1, and nodeNivel3 holds node Tags. The count fields give how many slots are in use.
    ''' Loading sizes these arrays, reads them back in ExpandSelectedNodes, then sets them to
    ''' Nothing.
    ''' </summary>
    Dim nodeNivel1() As String
    Dim nodeNivel2(,) As String
    Dim nodeNivel3() As String
    Dim nodeNivel1count As Integer
    Dim nodeNivel2count As Integer
    Dim nodeNivel3count As Integer

    ''' <summary>
    ''' Image keys are the colour strings stored in AREAS.Color, plus folder and logo names, so an
    ''' area node finds its swatch by its own Color value.
    ''' </summary>
    Public photoList1 As New ImageList
    Private _myBCGmap As GMapControl

    Dim _mymainForm As DORVANEX_MAINFORM_2020

    Dim root As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
    ''' <summary>
    ''' Loading sets this back to True. BeforeExpand clears it on the first expansion of a node that
    ''' has not been expanded before.
    ''' </summary>
    Dim loadingTree As Boolean = True
    ''' <summary>
    ''' Appended after "Where 1=1" in the BeforeExpand queries as extra condition text.
    ''' </summary>
    Dim BCGuser As String = ""

    ''' <summary>
    ''' Re-entrancy guard for AfterCheck. Setting Checked on child nodes raises AfterCheck again,
    ''' and the flag stops those nested events from recursing a second time.
    ''' </summary>
    Dim flagCheckNode As Boolean = False
    ''' <summary>
    ''' OR-joined SQL condition built from the checked area leaves, for example " AREAS.AREA_ID = 5
    ''' or  AREAS.AREA_ID = 9 or ". TS_btn_LOAD_Click resets it before each walk.
    ''' </summary>
    Dim zones As String = ""

    ''' <summary>
    ''' Set on a right-click of an area leaf. Clicked_Polygon_Node is that leaf's Tag, meaning its
    ''' AREA_ID, and every context-menu handler works on this area.
    ''' </summary>
    Private Clicked_Polygon_Node As Integer = 0
    Private Clicked_Polygon_Level1 As String = ""
    Private Area_TacticID As Integer = 0

    ''' <summary>
    ''' winny must be a DORVANEX_MAINFORM_2020, or the implicit conversion throws. INI must run
    ''' before Edit or Clear, because both use _mymainForm.
    ''' </summary>
    Public Sub INI(mymap As GMap.NET.WindowsForms.GMapControl, winny As System.Windows.Forms.Form, IL As ImageList)
        ' The map is kept for editing, centring, zooming and for the child forms opened from the
        ' context menu.
        _myBCGmap = mymap
        _mymainForm = winny
    End Sub
    ''' <summary>
    ''' Builds the transparency choices. Each ID is an alpha value from 0 to 255 that is passed to
    ''' Color.FromArgb, so 64 is about a quarter opaque, 128 about half and 192 about three
    ''' quarters.
    ''' </summary>
    Public Sub FillComboBoxTransparency()
        Dim dt As New DataTable
        Dim col As DataColumn = New DataColumn With {.DataType = Type.GetType("System.String"), .ColumnName = "ID"}
        dt.Columns.Add(col)
        col = New DataColumn With {.DataType = Type.GetType("System.String"), .ColumnName = "Display"}
        dt.Columns.Add(col)

        Dim row As DataRow = dt.NewRow()
        row.Item(0) = "0"
        row.Item(1) = "Trasparente"
        dt.Rows.Add(row)

        row = dt.NewRow()
        row.Item(0) = "10"
        row.Item(1) = "10%"
        dt.Rows.Add(row)

        row = dt.NewRow()
        row.Item(0) = "20"
        row.Item(1) = "20%"
        dt.Rows.Add(row)
        row = dt.NewRow()
        row.Item(0) = "64"
        row.Item(1) = "1/4"
        dt.Rows.Add(row)

        row = Nothing


        row = Nothing
        row = dt.NewRow()
        row.Item(0) = "128"
        row.Item(1) = "Medio"
        dt.Rows.Add(row)

        row = Nothing
        row = dt.NewRow()
        row.Item(0) = "192"
        row.Item(1) = "3/4"
        dt.Rows.Add(row)

        row = Nothing
        row = dt.NewRow()
        row.Item(0) = "255"
        row.Item(1) = "Solido"
        dt.Rows.Add(row)

        row = Nothing

        ' Setting SelectedIndex to 2 makes the row with ID "20" the default. That value is the
        ' fallback alpha in LoadArea and the value stored by SetColor.
        With TS_CBO_TRANSPARENCY.ComboBox
            .DataSource = dt
            .ValueMember = "ID"
            .DisplayMember = "Display"
            .SelectedIndex = 2
        End With
    End Sub

    Private Sub Frm_Polygons_Areas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Form setup: theme colours first, then the combo, the hosted colour picker, the schema
        ' check and finally the tree load.
        DORVANEX_background(Me, Logos_Dir + "DORVANEX1.bmp")
        TSEX1.BackColor = DORVANEX_APP_COLOR
        Dim myColor As System.Drawing.Color = Syncfusion.Windows.Forms.Office2007Colors.GetColorTable(CType(-1, Syncfusion.Windows.Forms.Office2007Theme)).FormBackground
        MultiColumnTreeView1.BackColor = myColor
        FillComboBoxTransparency()
        ' ColorPickerButton1 is wrapped in a ToolStripControlHost so it can sit on the toolstrip.
        ' It stays hidden until the colour-pick checkbox is ticked.
        TSEX1.Items.Insert(TSEX1.Items.Count, New ToolStripControlHost(ColorPickerButton1))

        With ColorPickerButton1
            .Visible = False
            .Text = ""
            .SelectedAsBackcolor = True
            .SelectedAsText = True
            .Size = New Size(38, 180)
            ' Restores the colour last saved by ColorPickerButton1_Click.
            .BackColor = My.Settings.TA_COLOR
            .Refresh()
        End With

        ' Loading reads dr("N_OUTLETS") for every area. The column is therefore added to AREAS,
        ' with default 0, before Loading runs whenever Field_Exits_in_Table does not report it.
        If Field_Exits_in_Table("AREAS", "N_OUTLETS") Then

        Else
            BD.ConsultWithOutAlerts("ALTER TABLE AREAS ADD `N_OUTLETS` INT NULL DEFAULT 0 AFTER Transparencia")
        End If
        ' The reports menu is shown only for the Planner application. Network classification is
        ' visible in both branches.
        If _AppID = Utilities.AppID.Planner Then
            ReportesToolStripMenuItem.Visible = True
            NetworkClassificationToolStripMenuItem.Visible = True
        Else
            ReportesToolStripMenuItem.Visible = False
            NetworkClassificationToolStripMenuItem.Visible = True
        End If
        Loading()
        Me.Text = " Analysis of Regions / Trade Areas / Polygons "

    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree from AREAS. It records the open nodes, reloads colour swatches,
    ''' resets the columns and the root, adds Level1, Level2 and area nodes in sorted order, and
    ''' then reopens the recorded nodes. Every rename, delete and refresh ends by calling it.
    ''' </summary>
    Public Sub Loading()

        nodeNivel1count = 0
        nodeNivel2count = 0
        nodeNivel3count = 0
        ColorPickerButton1.BackColor = My.Settings.TA_COLOR
        ' The arrays are sized from the top-level node count, which is normally the single root.
        ' With one root, Nodes.Count + 1 = 2 and ReDim gives indices 0 to 2, so three slots per
        ' array. If more nodes are recorded than that, the exception is absorbed by the empty
        ' Catch in GetSelectedNodesToStayOpen.
        ReDim nodeNivel1(Me.MultiColumnTreeView1.Nodes.Count + 1)
        ReDim nodeNivel2(2, Me.MultiColumnTreeView1.Nodes.Count + 1)
        ReDim nodeNivel3(Me.MultiColumnTreeView1.Nodes.Count + 1)

        Dim nodo As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
        ' Expansion state has to be read here, before Nodes.Clear below discards the old nodes and
        ' their ExpandedOnce flags.
        For Each nodo In Me.MultiColumnTreeView1.Nodes
            GetSelectedNodesToStayOpen(nodo.Nodes)
        Next
        Dim counter As Integer = 0
        Dim FILTER As String = ""


        ' One swatch is built for each distinct non-empty colour, keyed by the colour text itself,
        ' so later lookups by dr("Color") find it.
        Dim dt_col As DataTable = BD.QueryView("select distinct color from AREAS where color <>''")

        photoList1.Images.Clear()
        photoList1.Images.Add("white", PintarWhite)

        For t = 0 To dt_col.Rows.Count - 1
            photoList1.Images.Add(dt_col.Rows(t).Item("color"), Pintar((dt_col.Rows(t).Item("color"))))
        Next


        ' Folder and logo icons are copied from the shared photoList into this form's list under
        ' shorter keys.
        photoList1.Images.Add("FOLDER", photoList.Images.Item("FOLDER.PNG"))
        photoList1.Images.Add("SUBFOLDER", photoList.Images.Item("SUBFOLDER.PNG"))
        photoList1.Images.Add("FOLDER_OPEN", photoList.Images.Item("FOLDER_OPEN.PNG"))
        photoList1.Images.Add("SUBFOLDER_OPEN", photoList.Images.Item("SUBFOLDER_OPEN.PNG"))
        photoList1.Images.Add("DORVANEXLogo", photoList.Images.Item("DORVANEXLogo.PNG"))

        With Me.MultiColumnTreeView1
            .RightImageList = photoList1
            .LeftImageList = photoList1
            .Size = New System.Drawing.Size(20, 20)
            .HeaderHeight = 40
            .BackgroundColor = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Get_Theme_Color(), System.Drawing.Color.Snow)
            .ShowOptionButtons = False
            .ShowLines = True
            .ShowRootLines = True
            .BackColor = DORVANEX_APP_COLOR
            .BorderSides = System.Windows.Forms.Border3DSide.Top
        End With


        Me.treeColumnAdv1 = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv()
        Me.treeColumnAdv2 = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv()
        Me.treeColumnAdv3 = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv()

        ' The root's children are emptied before the root itself is cleared from the tree along
        ' with all columns.
        If Me.MultiColumnTreeView1.Nodes.Count > 0 Then
            Me.MultiColumnTreeView1.Nodes(0).Nodes.Clear()

        End If

        Me.MultiColumnTreeView1.Nodes.Clear()
        Me.MultiColumnTreeView1.Columns.Clear()
        ' BeginUpdate suspends repainting while the nodes are added. The matching EndUpdate comes
        ' after the node loops.
        Me.MultiColumnTreeView1.BeginUpdate()

        With Me.treeColumnAdv1
            .Highlighted = False
            .Text = "Regions & Polygons"
            .Width = 400
            .HelpText = "Regions & Polygons"
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Get_Theme_Color(), System.Drawing.Color.Snow)
            .AreaBackground = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, System.Drawing.Color.LightSteelBlue, System.Drawing.Color.Snow)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End With
        With Me.treeColumnAdv2
            .HelpText = "Area ID"
            .Highlighted = False
            .Text = "Area ID"
            .Width = 60
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Get_Theme_Color(), System.Drawing.Color.Snow)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Border3DStyle = System.Windows.Forms.Border3DStyle.Etched
            .HorizontalAlignment = System.Drawing.StringAlignment.Center
        End With
        With Me.treeColumnAdv3
            .HelpText = "Number of outlets in polygon"
            .Highlighted = False
            .Text = "# OUTL"
            .Width = 60
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Get_Theme_Color(), System.Drawing.Color.Snow)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Border3DStyle = System.Windows.Forms.Border3DStyle.Etched
            .HorizontalAlignment = System.Drawing.StringAlignment.Center
        End With
        ' The same root object is reused on every Loading call. Its Tag is set to "" so it cannot
        ' match an area ID.
        With Me.root
            .LeftImage = photoList1.Images.Item("DORVANEXLogo")
            .Text = Market_Name
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Get_Theme_Color(), System.Drawing.Color.Snow)
            .Height = 40
            .Tag = ""
        End With

        Me.MultiColumnTreeView1.Nodes.AddRange(New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv() {root})
        Me.root.ShowPlusMinus = True
        With Me.MultiColumnTreeView1
            .SelectedNode = Me.MultiColumnTreeView1.Nodes(0)
            .Columns.AddRange(New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdv() {treeColumnAdv1, treeColumnAdv2, treeColumnAdv3})
            .ShowCheckBoxes = True
            .Nodes(0).Expanded = False
        End With

        loadingTree = True

        Dim dt_Areas As New DataTable
        ' Ordered by Level1, Level2 and Area_name, so the leaves taken from this table by Select
        ' keep that order under each folder.
        dt_Areas = BD.queryDataTable("Select * FROM AREAS order by Level1, Level2, Area_name;")
        If dt_Areas.Rows.Count = 0 Then
            MsgBox("Area table is empty. No regions to load...")
            Exit Sub
        End If
        Dim STR_SUBQUERY As String = ""
        Dim dt_polygons As New DataTable
        Dim STR_SUBQUERY2 As String = ""
        Dim dt_polygons_level2 As New DataTable
        ' STR_SUBQUERY is appended as extra condition text after "Where 1=1". Level1 folders come
        ' out in alphabetical order.
        dt_polygons = BD.queryDataTable("Select distinct Level1 FROM AREAS Where 1=1 " & STR_SUBQUERY & "  order by Level1;")
        dt_polygons_level2 = BD.queryDataTable("Select distinct Level1, Level2 FROM AREAS Where 1=1 " & STR_SUBQUERY & " order by Level1,Level2;")
        For Each RW As DataRow In dt_polygons.Rows
            Dim My_Node As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv(RW.Item("Level1").ToString)
            With My_Node
                .Tag = RW.Item("Level1").ToString
                .OpenImage = photoList1.Images.Item("FOLDER")
                .Height = 30
                .ClosedImage = photoList1.Images.Item("FOLDER_OPEN")
            End With
            root.Nodes.Add(My_Node)

            ' Single quotes are doubled for the DataTable filter syntax. For example, a Level1 of
            ' Nord'Est becomes level1='Nord''Est'.
            Dim DR_LEVEL2() = dt_polygons_level2.Select("level1='" & RW.Item("Level1").ToString.Replace("'", "''") & "'")
            For k = 0 To DR_LEVEL2.Length - 1
                Dim FOLDER_rw As DataRow = DR_LEVEL2(k)
                Dim Mnode As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv(FOLDER_rw("Level2").ToString)
                With Mnode
                    .Tag = FOLDER_rw("Level2")
                    .ClosedImage = photoList1.Images.Item("SUBFOLDER")
                    .OpenImage = photoList1.Images.Item("SUBFOLDER_OPEN")
                    .Height = 30
                End With
                My_Node.Nodes.Add(Mnode)
                ' Picks the area rows that belong to this Level1 and Level2 pair. Both values are
                ' escaped the same way as above.
                Dim DR_LEVEL3() = dt_Areas.Select("level1='" & FOLDER_rw.Item("Level1").ToString.Replace("'", "''") & "' and level2='" & FOLDER_rw("Level2").ToString.Replace("'", "''") & "'")


                For i = 0 To DR_LEVEL3.Length - 1

                    Dim dr As DataRow = DR_LEVEL3(i)

                    Dim NODO_LEVEL3 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv(dr("Area_name").ToString)


                    With NODO_LEVEL3
                        ' The area ID stored as text in the Tag is the key used by zones, the
                        ' context menu, classification and the outlet recount.
                        .Tag = dr("AREA_ID").ToString
                        ' An area whose Color matched no key added to photoList1 gets no swatch
                        ' from this lookup.
                        .LeftImage = photoList1.Images.Item(dr("Color").ToString)
                    End With

                    Mnode.Nodes.Add(NODO_LEVEL3)
                    ' The two subitems fill the "Area ID" and "# OUTL" columns, in that order.
                    Dim st As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem()
                    With st
                        .Text = dr("AREA_ID")
                        .HelpText = st.Text
                        .Alignment = System.Drawing.StringAlignment.Center

                    End With
                    Dim st2 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem()
                    With st2
                        .Text = dr("N_OUTLETS")
                        .HelpText = st2.Text
                        .Alignment = System.Drawing.StringAlignment.Center

                    End With


                    NODO_LEVEL3.SubItems.AddRange(New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem() {st, st2})
                Next

            Next
        Next
        With Me.MultiColumnTreeView1
            .EndUpdate()
            ' The root and the first Level1 folder are always expanded. Restoring the recorded
            ' nodes then opens any other folders that were open before.
            .Nodes(0).Expand()

            .Nodes(0).Nodes(0).Expand()

        End With
        Dim nodo2 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
        ' Reopens the nodes recorded in the nodeNivel arrays. Level1 and Level2 folders are
        ' matched by text, and deeper nodes by Tag.
        For Each nodo2 In Me.MultiColumnTreeView1.Nodes
            ExpandSelectedNodes(nodo2.Nodes)
        Next

        ' Alternating-row styling. Within each Level2 folder, areas at even positions (0, 2, 4 …)
        ' get the theme gradient. Every leaf has two subitems, so mic only takes the value 1, and
        ' the styling goes to the node and its outlet-count cell.
        For fila = 0 To Me.MultiColumnTreeView1.Nodes(0).Nodes.Count - 1
            For Level2 = 0 To Me.MultiColumnTreeView1.Nodes(0).Nodes(fila).Nodes.Count - 1
                For polun = 0 To Me.MultiColumnTreeView1.Nodes(0).Nodes(fila).Nodes(Level2).Nodes.Count - 1
                    For mic = 1 To Me.MultiColumnTreeView1.Nodes(0).Nodes(fila).Nodes(Level2).Nodes(polun).SubItems.Count - 1
                        If polun Mod 2 = 0 Then
                            With Me.MultiColumnTreeView1.Nodes(0).Nodes(fila).Nodes(Level2).Nodes(polun)
                                .TreeView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                                .TreeView.BorderSides = System.Windows.Forms.Border3DSide.Top
                                .TreeView.BorderSingle = System.Windows.Forms.ButtonBorderStyle.Dashed
                                .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Get_Theme_Color(), System.Drawing.Color.Snow)

                                With .SubItems(mic)
                                    .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Horizontal, Get_Theme_Color(), System.Drawing.Color.Snow)
                                    .BorderSingle = System.Windows.Forms.ButtonBorderStyle.Solid
                                    .BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                                    .BorderSides = System.Windows.Forms.Border3DSide.Top
                                End With
                            End With
                        End If
                    Next

                Next

            Next

        Next


        ' The expansion record is released once it has been used. The next Loading call recreates
        ' the arrays with ReDim.
        nodeNivel1 = Nothing
        nodeNivel2 = Nothing
        nodeNivel3 = Nothing

    End Sub

    ''' <summary>
    ''' Runs before any node opens. Nodes that have already been expanded once return straight away.
    ''' </summary>
    Private Sub MultiColumnTreeView1_BeforeExpand(sender As Object, e As TreeViewAdvCancelableNodeEventArgs) Handles MultiColumnTreeView1.BeforeExpand
        Dim dt_Areas As New DataTable
        Dim STR_SUBQUERY As String = ""
        Dim dt_polygons As New DataTable
        Dim STR_SUBQUERY2 As String = ""
        Dim dt_polygons_level2 As New DataTable
        Try


            If e.Node.ExpandedOnce Then
                Exit Sub
            End If

            ' Only the first new expansion after a Loading call runs these queries, because the
            ' flag is cleared right away.
            If Me.loadingTree Then
                Me.loadingTree = False
                dt_Areas = BD.queryDataTable("Select * FROM AREAS order by Area_name;")
                dt_polygons = BD.queryDataTable("Select distinct Level1 FROM AREAS Where 1=1 " & BCGuser & "  order by Level1;")
                dt_polygons_level2 = BD.queryDataTable("Select distinct Level1, Level2 FROM AREAS Where 1=1 " & BCGuser & " order by Level1,Level2;")
                Try
                    For Each RW As DataRow In dt_polygons.Rows
                        Dim Mnode As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv(RW.Item("Level1").ToString)
                        With Mnode
                            .Tag = RW.Item("Level1").ToString
                            .OpenImage = photoList1.Images.Item("FOLDER")
                            .Height = 30
                            .ClosedImage = photoList1.Images.Item("FOLDER_OPEN")

                        End With

                        Dim DR_LEVEL2() = dt_polygons_level2.Select("level1='" & RW.Item("Level1").ToString.Replace("'", "''") & "'")
                        For k = 0 To DR_LEVEL2.Length - 1
                            Dim FOLDER_rw As DataRow = DR_LEVEL2(k)
                            Dim Mnode2 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv(FOLDER_rw("Level2").ToString)
                            With Mnode2
                                .Tag = FOLDER_rw("Level2")
                                .ClosedImage = photoList1.Images.Item("SUBFOLDER")
                                .OpenImage = photoList1.Images.Item("SUBFOLDER_OPEN")
                                .Height = 30
                            End With

                            Dim DR_LEVEL3() = dt_Areas.Select("level1='" & FOLDER_rw.Item("Level1").ToString.Replace("'", "''") & "' and level2='" & FOLDER_rw("Level2").ToString.Replace("'", "''") & "'")

                            For i = 0 To DR_LEVEL3.Length - 1
                                Dim dr As DataRow = DR_LEVEL3(i)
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
    ''' Draws a 16x16 colour swatch. Text that IsNumeric accepts is treated as a signed ARGB integer
    ''' for Color.FromArgb. Any other text goes to ColorTranslator.FromHtml, for example "#FF8000"
    ''' or a colour name such as "Red".
    ''' </summary>
    Private Function Pintar(colorARGB As String) As Image
        Dim bmp As New Bitmap(16, 16)
        Dim g As Graphics = Graphics.FromImage(bmp)

        Try
            If IsNumeric(colorARGB) Then
                ' The fill starts at (1,1), which leaves a one-pixel transparent line on the top
                ' and left. The part of the rectangle past the right and bottom edges is clipped.
                g.FillRectangle(New SolidBrush(Color.FromArgb(colorARGB.Replace("#", ""))), New Rectangle(1, 1, 16, 16))
            Else
                g.FillRectangle(New SolidBrush(System.Drawing.ColorTranslator.FromHtml(colorARGB)), New Rectangle(1, 1, 16, 16))
            End If

        Catch ex As Exception

        End Try

        g.Dispose()
        Return bmp

    End Function
    ''' <summary>
    ''' Default swatch stored under the "white" key, drawn with the same one-pixel offset as Pintar.
    ''' </summary>
    Private Function PintarWhite() As Image
        Dim bmp As New Bitmap(16, 16)
        Dim g As Graphics = Graphics.FromImage(bmp)

        g.FillRectangle(New SolidBrush(Color.White), New Rectangle(1, 1, 16, 16))

        g.Dispose()
        Return bmp

    End Function

    ''' <summary>
    ''' Walks the rebuilt tree recursively and expands each node that matches the record made by
    ''' GetSelectedNodesToStayOpen. A folder is matched by its own text plus its parent's text, so
    ''' two Level2 folders with the same name under different Level1 folders stay separate.
    ''' </summary>
    Public Sub ExpandSelectedNodes(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection)

        Try

            For Each nodo As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes

                If nodo.Level = 1 Then
                    For i = 0 To nodeNivel1count - 1
                        If nodeNivel1(i) = nodo.Text Then
                            nodo.Expand()
                            Exit For
                        End If
                    Next
                ElseIf nodo.Level = 2 Then
                    For i = 0 To nodeNivel2count - 1
                        If nodeNivel2(0, i) = nodo.Parent.Text And nodeNivel2(1, i) = nodo.Text Then
                            nodo.Expand()
                            Exit For
                        End If
                    Next


                ElseIf nodo.Level = 3 Then
                    For i = 0 To nodeNivel3count - 1

                        ' At this depth nodes are matched by Tag rather than by text, which is the
                        ' same key that GetSelectedNodesToStayOpen stored.
                        If nodeNivel3(i) = nodo.Tag Then
                            nodo.Expand()
                            Exit For
                        End If

                    Next
                End If


                ' Recursion covers every depth. Each node is checked against the record for its
                ' own level.
                ExpandSelectedNodes(nodo.Nodes)

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Records every node that has been expanded at least once, using the level numbering that
    ''' ExpandSelectedNodes reads back. It must run on the old tree before Loading clears it. The
    ''' empty Catch means an array overflow stops the recording silently.
    ''' </summary>
    Public Sub GetSelectedNodesToStayOpen(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection)
        Try

            For Each nodo As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes
                If nodo.ExpandedOnce Then
                    If nodo.Level = 1 Then
                        nodeNivel1(nodeNivel1count) = nodo.Text
                        nodeNivel1count += 1
                    ElseIf nodo.Level = 2 Then
                        nodeNivel2(0, nodeNivel2count) = nodo.Parent.Text
                        nodeNivel2(1, nodeNivel2count) = nodo.Text
                        nodeNivel2count += 1
                    ElseIf (nodo.Level = 3) Then
                        nodeNivel3(nodeNivel3count) = nodo.Tag
                        nodeNivel3count += 1
                    End If

                End If
                GetSelectedNodesToStayOpen(nodo.Nodes)
            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties the shared polygon, circle and marker overlays and hides the main form's save
    ''' button. INI must have set _mymainForm first.
    ''' </summary>
    Private Sub Clear_Btn_Click(sender As Object, e As EventArgs) Handles Clear_Btn.Click
        polygons.Polygons.Clear()
        Circle_Overlay.Polygons.Clear()
        polygons.Markers.Clear()
        _mymainForm.But_Save_Poly.Visible = False

    End Sub
    ''' <summary>
    ''' Sets the given check state on a node and all of its descendants, depth first.
    ''' </summary>
    Private Sub NodosCheckRecursive(ByVal n As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv, ByVal check As Boolean)
        n.Checked = check
        For Each nn As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In n.Nodes
            NodosCheckRecursive(nn, check)
        Next
    End Sub
    ''' <summary>
    ''' Checking or unchecking a folder cascades to all nodes under it. Area leaves at level 4 have
    ''' no children, so they are left as they are. The flag is reset afterwards so that the next
    ''' user click cascades again.
    ''' </summary>
    Private Sub MultiColumnTreeView1_AfterCheck(sender As Object, e As TreeNodeAdvEventArgs) Handles MultiColumnTreeView1.AfterCheck
        If flagCheckNode = False Then
            flagCheckNode = True
            If e.Node.Level = 4 Then
            Else
                NodosCheckRecursive(e.Node, e.Node.Checked)
            End If
            flagCheckNode = False
        End If

    End Sub

    ''' <summary>
    ''' Adds an OR term to zones for each checked node at level 4, meaning each area leaf, anywhere
    ''' under the given collection.
    ''' </summary>
    Private Sub GetSelectedNodesTactic(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection)

        For Each nodo As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes

            If nodo.Checked And nodo.Level = 4 Then
                zones &= " AREAS.AREA_ID = " & nodo.Tag & " or "

            End If


            GetSelectedNodesTactic(nodo.Nodes)

        Next

    End Sub

    ''' <summary>
    ''' Draws every area named in zones as a filled polygon in the shared polygons overlay. Rows
    ''' come back sorted by AREA_ID and SeqNum, and a polygon is emitted each time the AREA_ID
    ''' changes, plus once after the loop for the last area. It also adds one black marker at the
    ''' mean of all vertices read.
    ''' </summary>
    Public Sub LoadArea()
        If zones.Length = 0 Then
            MsgBox("Please select at least one region.")
            Exit Sub
        End If
        ' Cuts the trailing "or " from zones. For example, " AREAS.AREA_ID = 5 or " becomes "
        ' AREAS.AREA_ID = 5 ", which leaves a valid condition.
        zones = zones.Substring(0, zones.Length - 3)
        ' The ORDER BY keeps each area's vertices together and in drawing order. The grouping loop
        ' below depends on this.
        Dim dt_poly As DataTable = BD.QueryView("select Lat, Lon, Area_NAME,AREAS.AREA_ID  from AREAS_COORDINATES inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID ) where " & zones & " order by AREAS.AREA_ID, SeqNum")
        Dim dt_BASE_COLORS As DataTable = BD.QueryView("select AREA_ID,Color,Area_NAME, transparencia from AREAS where " & zones & " order by AREAS.AREA_ID")

        Dim CONT = 0
        Dim points_ As New List(Of PointLatLng)

        Dim counter_lat As Single = 0
        Dim Counter_long As Single = 0

        Dim Transparencia = "128"
        ' Compares the first row of the whole result with the last. If either LAT or LON is equal,
        ' the final row is left out of the loop, including the centroid sums.
        Dim rowc As Integer = dt_poly.Rows.Count - 1
        If dt_poly.Rows.Count > 0 Then
            If (dt_poly.Rows(0)("LAT") = dt_poly.Rows(dt_poly.Rows.Count - 1)("LAT")) Or (dt_poly.Rows(0)("LON") = dt_poly.Rows(dt_poly.Rows.Count - 1)("LON")) Then
                rowc -= 1
            End If
        End If
        For i = 0 To rowc
            ' CONT holds the AREA_ID of the vertices collected so far. It starts at 0, so the
            ' first row only starts a group. Each later change of ID flushes the previous group as
            ' a polygon.
            If CONT <> dt_poly.Rows(i)("AREA_ID") Then
                If CONT <> 0 Then


                    Dim polyozna As New GMap.NET.WindowsForms.GMapPolygon(points_, "polygon")
                    Dim Colorcito As String = ""
                    Dim nombre_area As String = ""
                    Dim dr() = dt_BASE_COLORS.Select("AREA_ID = " & CONT & "")
                    For Each rw As DataRow In dr
                        Colorcito = Class1.NZ(rw("color"), 0)
                        nombre_area = rw("Area_NAME").trim()
                        ' Transparency comes from the area's own transparencia column. A null or
                        ' blank value falls back to the alpha selected in the combo.
                        Transparencia = Class1.NZ(rw("transparencia"), TS_CBO_TRANSPARENCY.ComboBox.SelectedValue)
                        If Transparencia = "" Then Transparencia = TS_CBO_TRANSPARENCY.ComboBox.SelectedValue
                    Next


                    ' With colour-pick ticked, every polygon uses the picker colour at the combo
                    ' alpha, and stored area colours are ignored.
                    If TS_CKBX_ColorPick.Checked Then
                        polyozna.Fill = New SolidBrush(System.Drawing.Color.FromArgb(TS_CBO_TRANSPARENCY.ComboBox.SelectedValue, ColorPickerButton1.BackColor))
                    Else
                        Try
                            Dim p As String = Class1.NZ(Colorcito, "").trim()
                            If p <> "" Then
                                Dim hexColor As SolidBrush
                                ' Colour text is read the same way as in Pintar: numeric text as
                                ' an ARGB integer, anything else as an HTML colour. A blank colour
                                ' or a parse failure fills the polygon red at the combo alpha.
                                If IsNumeric(p.Replace("#", "")) Then
                                    hexColor = New SolidBrush(Color.FromArgb(p.Replace("#", "")))
                                Else
                                    hexColor = New SolidBrush(System.Drawing.ColorTranslator.FromHtml(p))
                                End If


                                polyozna.Fill = New SolidBrush(System.Drawing.Color.FromArgb(Transparencia, hexColor.Color))
                            Else
                                polyozna.Fill = New SolidBrush(System.Drawing.Color.FromArgb(TS_CBO_TRANSPARENCY.ComboBox.SelectedValue, Color.Red))
                            End If
                        Catch ex As Exception
                            polyozna.Fill = New SolidBrush(System.Drawing.Color.FromArgb(TS_CBO_TRANSPARENCY.ComboBox.SelectedValue, Color.Red))

                        End Try
                    End If
                    polyozna.Name = nombre_area
                    polyozna.Stroke = New Pen(Color.Black, 5)
                    ' The Tag keeps the AREA_ID. TS_btn_LOAD_Click later uses it as the label
                    ' text.
                    polyozna.Tag = CONT
                    polygons.Polygons.Add(polyozna)
                End If
                CONT = dt_poly.Rows(i)("AREA_ID")
                points_ = New List(Of PointLatLng)
                points_.Add(New PointLatLng(Double.Parse(dt_poly.Rows(i)("lat").ToString), Double.Parse(dt_poly.Rows(i)("lon").ToString)))
            Else
                points_.Add(New PointLatLng(Double.Parse(dt_poly.Rows(i)("lat").ToString), Double.Parse(dt_poly.Rows(i)("lon").ToString)))
            End If
            ' Every vertex, across all areas, is added to the centroid sums.
            counter_lat += dt_poly.Rows(i)("lat")
            Counter_long += dt_poly.Rows(i)("lon")

        Next

        ' rowc + 1 is the number of rows actually summed. For example, with 10 rows and a dropped
        ' closing row, rowc is 8 and the sums are divided by 9.
        counter_lat = counter_lat / (rowc + 1)
        Counter_long = Counter_long / (rowc + 1)
        Dim mark As GMarkerGoogle
        mark = New GMarkerGoogle(New PointLatLng(counter_lat, Counter_long), GMarkerGoogleType.black_small)
        With mark
            If dt_poly.Rows.Count > 0 Then
                ' The marker tooltip shows the AREA_ID of the first row only, even when several
                ' areas were loaded.
                .ToolTipText = dt_poly.Rows(0)("AREA_ID")
                .ToolTipMode = MarkerTooltipMode.Always

            End If
        End With

        objects.Markers.Add(mark)

        ' Flushes the last group, which the loop never closes because no later AREA_ID change
        ' follows it. This polygon's fallback on a parse failure is red at the stored transparency
        ' rather than the combo value.
        Dim polyo As New GMap.NET.WindowsForms.GMapPolygon(points_, "polygon")
        Dim Colorcitoo As String = ""
        Dim nombre_area2 As String = ""
        Dim drr() = dt_BASE_COLORS.Select("AREA_ID = " & CONT & "")
        For Each rww As DataRow In drr
            Colorcitoo = Class1.NZ(rww("color"), 0)
            nombre_area2 = rww("Area_NAME")
            Transparencia = Class1.NZ(rww("transparencia"), TS_CBO_TRANSPARENCY.ComboBox.SelectedValue)
            If Transparencia = "" Then Transparencia = TS_CBO_TRANSPARENCY.ComboBox.SelectedValue
        Next

        If TS_CKBX_ColorPick.Checked Then
            polyo.Fill = New SolidBrush(System.Drawing.Color.FromArgb(TS_CBO_TRANSPARENCY.ComboBox.SelectedValue, ColorPickerButton1.BackColor))
        Else
            Try


                Dim pr As String = Class1.NZ(Colorcitoo, "").trim()
                Dim hexColorr As SolidBrush
                If IsNumeric(pr.Replace("#", "")) Then
                    hexColorr = New SolidBrush(Color.FromArgb(pr.Replace("#", "")))
                Else
                    hexColorr = New SolidBrush(System.Drawing.ColorTranslator.FromHtml(pr))
                End If
                polyo.Fill = New SolidBrush(System.Drawing.Color.FromArgb(Transparencia, hexColorr.Color))
            Catch ex As Exception
                polyo.Fill = New SolidBrush(System.Drawing.Color.FromArgb(Transparencia, Color.Red))
            End Try
        End If
        polyo.Name = nombre_area2
        polyo.Stroke = New Pen(Color.Black, 5)
        polyo.Tag = CONT
        polyo.IsHitTestVisible = True
        polygons.Polygons.Add(polyo)

    End Sub

    ''' <summary>
    ''' Saves the picker colour to settings, where Load and Loading read it back.
    ''' </summary>
    Private Sub ColorPickerButton1_Click(sender As Object, e As EventArgs) Handles ColorPickerButton1.Click
        My.Settings.TA_COLOR = ColorPickerButton1.BackColor
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Puts the main form into polygon-edit mode for the clicked area. It sets the shared AREA_ID
    ''' and the edit flags, feeds each stored vertex to AddPoint_for_Polygon, redraws, shows the
    ''' main form's save button and zooms to the "polygons" overlay.
    ''' </summary>
    Private Sub TSM_EDIT_Click(sender As Object, e As EventArgs) Handles TSM_EDIT.Click
        AREA_ID = Clicked_Polygon_Node
        Edit_Polygon = True
        Draw_Poly_Flag = True

        ' GROUP BY LAT, LON removes repeated vertices, so each coordinate pair reaches the editor
        ' only once.
        Dim dt_poly As DataTable = BD.QueryView("select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID & " Group by LAT, LON  order by AREAS.AREA_ID, SeqNum")
        Dim dt_BASE_COLORS As DataTable = BD.QueryView("select AREA_ID,Color,Area_NAME from AREAS where Area_ID=" & AREA_ID & " order by AREAS.AREA_ID")

        ' As in LoadArea, the last row is dropped when it matches the first row in either
        ' coordinate.
        Dim rowc As Integer = dt_poly.Rows.Count - 1
        If dt_poly.Rows.Count > 0 Then
            If (dt_poly.Rows(0)("LAT") = dt_poly.Rows(dt_poly.Rows.Count - 1)("LAT")) Or (dt_poly.Rows(0)("LON") = dt_poly.Rows(dt_poly.Rows.Count - 1)("LON")) Then
                rowc -= 1
            End If
        End If

        For t = 0 To rowc
            AddPoint_for_Polygon(New PointLatLng(dt_poly.Rows(t)("lat"), dt_poly.Rows(t)("lon")))
        Next
        RegeneratePolygon(_myBCGmap)
        _mymainForm.But_Save_Poly.Visible = True
        _myBCGmap.ZoomAndCenterMarkers("polygons")
    End Sub

    ''' <summary>
    ''' Right-click only. The context menu is chosen by node depth: POLY_CTXT_MENU for nodes at
    ''' level 3 and CMS_MENU for area leaves at level 4. Leaves also record which area was clicked.
    ''' </summary>
    Private Sub TreeView1_MouseDown(sender As Object, e As MouseEventArgs) Handles MultiColumnTreeView1.MouseDown

        Try
            MultiColumnTreeView1.ContextMenuStrip = Nothing
            If (e.Button = System.Windows.Forms.MouseButtons.Right) Then

                Dim nodo As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
                nodo = Me.MultiColumnTreeView1.GetNodeAtPoint(New Point(e.X, e.Y))
                If nodo Is Nothing Then Exit Sub

                If nodo.Level = 3 Then
                    MultiColumnTreeView1.ContextMenuStrip = POLY_CTXT_MENU
                    POLY_CTXT_MENU.Show(Cursor.Position)

                ElseIf nodo.Level = 4 Then


                    MultiColumnTreeView1.ContextMenuStrip = CMS_MENU
                    CMS_MENU.Show(Cursor.Position)
                    ' The Tag is the AREA_ID text. Clicked_Polygon_Level1 is the grandparent node,
                    ' meaning the Level1 folder.
                    Clicked_Polygon_Node = nodo.Tag
                    Clicked_Polygon_Level1 = nodo.Parent.Parent.Text
                    ' The third "/"-separated part of the leaf text is taken as the tactic number.
                    ' For example, "North/Zone/12" gives 12, while a name with fewer than two
                    ' slashes gives 0.
                    Dim texto As String() = nodo.Text.Split("/"c)
                    If texto.Length < 3 Then
                        Area_TacticID = 0
                    Else
                        Area_TacticID = texto(2)
                    End If
                Else
                    MultiColumnTreeView1.ContextMenuStrip = Nothing
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Renames the clicked area. An empty or cancelled InputBox skips the update, but the tree is
    ''' rebuilt either way.
    ''' </summary>
    Private Sub TSM_RENAME_Click(sender As Object, e As EventArgs) Handles TSM_RENAME.Click
        AREA_ID = Clicked_Polygon_Node
        Dim newnmae As String = InputBox("New area name:")
        If newnmae.Trim.Length > 0 Then
            ' Backslashes are doubled before quotes, so a name such as Zone 'A' becomes Zone ''A''
            ' inside the SQL literal.
            BD.QueryUpdate("update AREAS set Area_Name='" & newnmae.Replace("\", "\\").Replace("'", "''") & "' where AREA_ID=" & AREA_ID)
        End If

        Loading()
    End Sub

    Private Sub TSM_Delete_Click(sender As Object, e As EventArgs) Handles TSM_Delete.Click
        ' Only areas with Deletable=1 can be removed. A count of 0 stops before the confirmation
        ' prompt.
        Dim DR1 As DataTable = BD.QueryView("select count(*) from AREAS " & " where AREA_ID=" & Clicked_Polygon_Node & " and Deletable=1")
        If DR1.Rows(0)(0) = 0 Then
            MsgBox("This area cannot be deleted...")
            Exit Sub
        End If
        Dim msg As DialogResult
        msg = MessageBox.Show("You want to delete this area?", "Delete", _
                                                MessageBoxButtons.YesNoCancel, _
      MessageBoxIcon.Question)
        If msg = DialogResult.Yes Then
            ' Dependent rows in AREAS_OUTL and AREAS_COORDINATES are deleted before the AREAS row.
            ' Answering No or Cancel deletes nothing.
            BD.QueryDelete("Delete from AREAS_OUTL where Area_ID=" & Clicked_Polygon_Node)
            BD.QueryDelete("Delete from AREAS_COORDINATES where Area_ID=" & Clicked_Polygon_Node)
            BD.QueryDelete("Delete from AREAS where AREA_Id=" & Clicked_Polygon_Node)
            MsgBox("Deleted")
        End If

        Loading()
    End Sub

    Private Sub ReportesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportesToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Opens the market review form for the clicked area. If the area has no outlet memberships
    ''' yet, UpdateAREA fills AREAS_OUTL first. Any failure in that step is ignored and the form
    ''' opens anyway.
    ''' </summary>
    Private Sub MarketReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketReviewToolStripMenuItem.Click
        AREA_ID = Clicked_Polygon_Node
        Dim DRA As DataTable
        Try
            DRA = BD.QueryView("select count(*) from AREAS_OUTL where " & " area_id=" & AREA_ID)

            If DRA.Rows(0)(0) = 0 Then
                UpdateAREA(AREA_ID)
            End If
        Catch ex As Exception

        End Try

        Dim myTact As Integer = 0
        ' Both branches pass Active_TACTIC_ID as the tactic.
        If Clicked_Polygon_Level1 = "TRADE AREAS" Then
            myTact = Active_TACTIC_ID
        Else
            myTact = Active_TACTIC_ID
        End If

        Dim F3 As New MARKET_REVIEW
        With F3

            .ini_(AREA_ID, _myBCGmap, myTact)
            .Show()
        End With

    End Sub
    ''' <summary>
    ''' Returns the area's tactic_id, with null read as 0. An unknown area_id returns no row, and
    ''' Rows(0) then throws.
    ''' </summary>
    Function GetTacticIDfromArea(area_id As Integer) As Integer
        Dim DR = BD.QueryView("select tactic_id from AREAS where area_id=" & area_id)
        GetTacticIDfromArea = Class1.NZ(DR.Rows(0)(0), 0)
    End Function
    Private Sub QuadrrantToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadrrantToolStripMenuItem.Click
        Dim Frm As New frmQuad1
        AREA_ID = Clicked_Polygon_Node
        Dim Tact As Object
        ' A tactic_id above 0 opens the quadrant form in tactic mode with the active tactic.
        ' Otherwise it opens as a plain area.
        Tact = Class1.NZ(BD.QueryView("Select tactic_id From AREAS Where AREA_ID=" & AREA_ID).Rows(0)(0), 0)
        If Tact > 0 Then
            With Frm
                .set_IS_THIS_A_AREA_IN_TACTIC(AREA_ID, Active_TACTIC_ID)
                .INI(_myBCGmap)
                .Show()
            End With
        Else
            With Frm
                .set_is_an_Area(AREA_ID)
                .INI(_myBCGmap)
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shows the hosted colour picker only while the colour-pick checkbox is ticked.
    ''' </summary>
    Private Sub ckBx_Color_Click(sender As Object, e As EventArgs) Handles TS_CKBX_ColorPick.Click
        ColorPickerButton1.Visible = TS_CKBX_ColorPick.Checked
    End Sub

    ''' <summary>
    ''' Stores the picker colour and the combo alpha as the clicked area's Color and Transparencia,
    ''' which LoadArea reads.
    ''' </summary>
    Private Sub SetColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetColorToolStripMenuItem.Click
        AREA_ID = Clicked_Polygon_Node
        ' Rebuilding the colour with FromArgb(ToArgb) removes any named-colour identity. ToHtml
        ' therefore writes hex, so picking Red stores "#FF0000" instead of "Red".
        BD.QueryUpdate("update AREAS set Color='" & ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(ColorPickerButton1.SelectedColor.ToArgb)) & "', Transparencia=" & TS_CBO_TRANSPARENCY.ComboBox.SelectedValue & " where AREA_ID=" & AREA_ID)

    End Sub


    ''' <summary>
    ''' Counts the FLUJOS points that lie inside the clicked area's outline and reports the number.
    ''' An area with no coordinates makes Rows(0) throw before the Try is reached.
    ''' </summary>
    Private Sub UpdateFlujosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateFlujosToolStripMenuItem.Click

        AREA_ID = Clicked_Polygon_Node

        Dim points_ As New List(Of PointLatLng)

        Dim dt_poly As DataTable = BD.QueryView("Select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID & " order by AREAS.AREA_ID, SeqNum")

        For i = 0 To dt_poly.Rows.Count - 1
            points_.Add(New PointLatLng(Double.Parse(dt_poly.Rows(i)("lat")), Double.Parse(dt_poly.Rows(i)("Lon"))))
        Next

        ' The first vertex is appended again to close the ring passed to IsPointInPolygon.
        points_.Add(New PointLatLng(Double.Parse(dt_poly.Rows(0)("lat")), Double.Parse(dt_poly.Rows(0)("Lon"))))

        Try
            Dim dt_flujos As DataTable = BD.queryDataTable(" Select LATiY, LONGX From FLUJOS")
            Dim F As Integer = 0
            For fil = 0 To dt_flujos.Rows.Count - 1
                ' Null coordinates are read as 0, 0 before the containment test.
                If IsPointInPolygon(points_, New PointLatLng(Class1.NZ(dt_flujos.Rows(fil)("LATiY"), 0), Class1.NZ(dt_flujos.Rows(fil)("LONGX"), 0))) Then
                    F += 1
                End If
            Next
            If F = 0 Then
                MsgBox("No traffic counts were found within the polygon ---" & AREA_ID)
            Else
                MsgBox(F.ToString & " Traffic counts were found within Area " & AREA_ID)
            End If

            polygons.Markers.Clear()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub SaveToBoundsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToBoundsToolStripMenuItem.Click
        SaveBounds()
    End Sub
    ''' <summary>
    ''' Writes the clicked area's outline into AREAS.Bounds as a spatial polygon, which ST_CONTAINS
    ''' queries elsewhere depend on. The ring is closed in the table first, because a WKT polygon
    ''' needs its last point to equal its first.
    ''' </summary>
    Sub SaveBounds()
        Dim dt As DataTable = BD.queryDataTable("Select * From AREAS_COORDINATES Where(AREA_ID = " & Clicked_Polygon_Node & ") order by seqNum")
        If dt.Rows.Count > 0 Then
            ' If either coordinate of the last row differs from the first, a copy of the first
            ' vertex is inserted at the next SeqNum. For example, with SeqNum 1 to 7 the copy gets
            ' 8.
            If (dt.Rows(0)("LAT") <> dt.Rows(dt.Rows.Count - 1)("LAT")) Or (dt.Rows(0)("LON") <> dt.Rows(dt.Rows.Count - 1)("LON")) Then
                ' InvariantCulture keeps the decimal point in the numbers, whatever the regional
                ' settings.
                BD.QueryInsert("Insert into AREAS_COORDINATES (Seqnum, LAT, LON, Area_ID) Values (" & dt.Rows(dt.Rows.Count - 1)("Seqnum") + 1 & ", " & Convert.ToString(dt.Rows(0)("LAT"), System.Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(dt.Rows(0)("LON"), System.Globalization.CultureInfo.InvariantCulture) & ", " & Clicked_Polygon_Node & " )")
            End If
        End If
        Dim sql As String
        ' GROUP_CONCAT joins "lat lon" pairs in SeqNum order with its default comma separator,
        ' giving "POLYGON((lat lon,lat lon,…))". The length limit is raised so long outlines are
        ' not cut short. Points are written latitude first, which matches point(LATY_NUM,
        ' LONX_NUM) in the ST_CONTAINS queries.
        sql = "SET group_concat_max_len=4294967295; " & " SET @ID=" & Clicked_Polygon_Node & "; " & "Update AREAS " & " Set Bounds=(" & " Select  " & " ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY SeqNum) ,'))' ) " & ") " & " From(AREAS_COORDINATES) " & " Where(AREA_ID = @ID) " & " Group by  AREAS_COORDINATES.AREA_ID) " & " where AREA_ID=@ID;"
        BD.ExecuteQuerytAlter(sql)

    End Sub
    Private Sub QuadListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadListToolStripMenuItem.Click
        Dim myform As New frm_Quad_Rank_List
        With myform
            .ini(Active_TACTIC_ID, "", _myBCGmap)
            .Show()
        End With
    End Sub

    Private Sub NetworkClassificationToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles NetworkClassificationToolStripMenuItem.Click
        GetSelectedNodesClassification(MultiColumnTreeView1.Nodes)

    End Sub
    ''' <summary>
    ''' For each checked area leaf, compares the area's own outlet with the averages over outlets
    ''' inside the area's Bounds, for the active product and tactic 0 with CALC_VOL above 0, and
    ''' recolours by quadrant. Bounds must already be saved by SaveBounds.
    ''' </summary>
    Private Sub GetSelectedNodesClassification(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection)

        For Each nodo As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes

            If nodo.Checked And nodo.Level = 4 Then
                ' The AREAS row gives the outlet that this area is compared on. A missing row
                ' throws here.
                Dim OULT_ID_ As Integer = BD.QueryView("Select OUTL_ID FROM AREAS Where AREA_ID=" & nodo.Tag).Rows(0)(0)


                ' ST_CONTAINS tests each outlet's point(LATY_NUM, LONX_NUM) against the stored
                ' Bounds polygon.
                Dim strsql As String = "Select  AVG(CALC_VOL) As AVG_Vol , AVG(Loc_Vol) As AVG_LVol  From VVSR_TAC " & " Where Tactic_ID = 0 And (VVSR_TAC.CALC_VOL > 0) And (VVSR_TAC.`Ref_Prod`=" & Active_Product & ") " & " And VVSR_TAC.OUTL_ID In (Select OUTL_ID  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=" & nodo.Tag & "), point(OUTL.LATY_NUM, OUTL.LONX_NUM))); "

                Dim DT = BD.queryDataTable(strsql)

                ' With no qualifying outlets, the averages come back null and the area keeps its colour.
                If Not IsDBNull(DT.Rows(0)(0)) AndAlso Not IsDBNull(DT.Rows(0)(1)) Then
                Dim SECTOR_CALC_VOL_AVG As Double = DT.Rows(0)(0)
                Dim SECTOR_LOC_VOL_AVG As Double = DT.Rows(0)(1)

                Dim dt2 As DataTable = BD.queryDataTable("Select CALC_VOL, LOC_VOL FROM VVSR Where OUTL_ID=" & OULT_ID_ & " And VVSR.`Ref_Prod`=" & Active_Product)


                Dim calc_vol As Double = dt2.Rows(0)(0)
                Dim loc_vol As Double = dt2.Rows(0)(1)

                ' Example with averages of 100 for CALC_VOL and 50 for LOC_VOL: 120 and 40 gives
                ' green, 90 and 60 gives orange, and 100 and 60 gives red because of the >=. A
                ' value exactly on the LOC_VOL average, or CALC_VOL exactly on its average with a
                ' low LOC_VOL, matches no branch and keeps the old colour. The update applies to
                ' every AREAS row with this OUTL_ID.
                If calc_vol >= SECTOR_CALC_VOL_AVG And loc_vol > SECTOR_LOC_VOL_AVG Then  ''Mucho Potencial
                    BD.QueryUpdate("update AREAS set Color='" & ColorTranslator.ToHtml(Color.Red) & "' where OUTL_ID=" & OULT_ID_)
                ElseIf calc_vol < SECTOR_CALC_VOL_AVG And loc_vol > SECTOR_LOC_VOL_AVG Then
                    BD.QueryUpdate("update AREAS Set Color='" & ColorTranslator.ToHtml(Color.Orange) & "' where OUTL_ID=" & OULT_ID_)
                ElseIf calc_vol > SECTOR_CALC_VOL_AVG And loc_vol < SECTOR_LOC_VOL_AVG Then
                    BD.QueryUpdate("update AREAS Set Color='" & ColorTranslator.ToHtml(Color.Green) & "' where OUTL_ID=" & OULT_ID_)
                ElseIf calc_vol < SECTOR_CALC_VOL_AVG And loc_vol < SECTOR_LOC_VOL_AVG Then
                    BD.QueryUpdate("update AREAS set Color='" & ColorTranslator.ToHtml(Color.Blue) & "' where OUTL_ID=" & OULT_ID_)

                End If
                End If
            End If


            ' Recursion reaches leaves at any depth under the starting collection.
            GetSelectedNodesClassification(nodo.Nodes)

        Next

    End Sub
    ''' <summary>
    ''' Opens the smart quadrant form for the clicked area and gives it the map.
    ''' </summary>
    Private Sub SmartQuadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SmartQuadToolStripMenuItem.Click
        Dim Smart As New Frm_Smart_Quad2
        AREA_ID = Clicked_Polygon_Node

        With Smart

            .Quadini(3, AREA_ID, 0)
            .iniMap(_myBCGmap)
            .Show()

        End With
    End Sub
    ''' <summary>
    ''' Rebuilds AREAS_OUTL for one area by testing each outlet in dt_OUTL against the area's closed
    ''' outline. Matching outlets are inserted in one multi-row statement, and N_OUTLETS is set to
    ''' their count.
    ''' </summary>
    Sub UpdateAREA(AREA_ID As Integer)
        Dim points_ As New List(Of PointLatLng)

        Dim dt_poly As DataTable = BD.QueryView("Select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID & " order by AREAS.AREA_ID, SeqNum")

        For i = 0 To dt_poly.Rows.Count - 1
            points_.Add(New PointLatLng(Double.Parse(dt_poly.Rows(i)("lat")), Double.Parse(dt_poly.Rows(i)("Lon"))))
        Next

        points_.Add(New PointLatLng(Double.Parse(dt_poly.Rows(0)("lat")), Double.Parse(dt_poly.Rows(0)("Lon"))))

        Try
            ' Old memberships are removed first. When nothing matches, no insert follows and
            ' N_OUTLETS keeps its previous value.
            BD.QueryDelete("Delete From AREAS_OUTL where Area_ID=" & AREA_ID)
            Dim strsql As String
            strsql = "Replace INTO AREAS_OUTL(OUTL_ID, AREA_ID) VALUES "


            Dim f As Integer = 0
            For fil = 0 To dt_OUTL.Rows.Count - 1
                If IsPointInPolygon(points_, New PointLatLng(Class1.NZ(dt_OUTL.Rows(fil)("LATY_NUM"), 0), Class1.NZ(dt_OUTL.Rows(fil)("LONX_NUM"), 0))) Then
                    If f > 0 Then
                        ' Rows after the first get a leading comma. Two hits, 11 and 12, for area
                        ' 5 give "VALUES  (11,5), (12,5)".
                        strsql &= ", (" & dt_OUTL.Rows(fil)("OUTL_ID") & "," & AREA_ID & ")"
                    Else
                        strsql &= " (" & dt_OUTL.Rows(fil)("OUTL_ID") & "," & AREA_ID & ")"
                    End If
                    f += 1
                End If
            Next

            If f = 0 Then
                MsgBox("No outlets were found within the polygon ---")
            Else
                MsgBox(f.ToString & " outlets were found within Area " & AREA_ID)
                BD.QueryInsert(strsql)
                BD.QueryUpdate("Update AREAS Set N_OUTLETS=" & f.ToString() & " Where AREA_ID=" & AREA_ID)
            End If
            polygons.Markers.Clear()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Refresh rebuilds the tree and keeps the nodes that were open.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles TS_Refresh.Click
        Loading()
    End Sub
    ''' <summary>
    ''' Centres the map on the plain mean of the clicked area's stored vertices. A stored closing
    ''' vertex is counted along with the others. With no rows the division is 0/0, which gives NaN
    ''' in Single arithmetic.
    ''' </summary>
    Private Sub CenterAreaInMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CenterAreaInMapToolStripMenuItem.Click
        Dim dt_bounds As DataTable = BD.QueryView("select Lat, Lon From AREAS_COORDINATES " & " where Area_ID = " & Clicked_Polygon_Node)

        Dim counter_lat As Single = 0
        Dim Counter_long As Single = 0

        For Each dr As DataRow In dt_bounds.Rows
            counter_lat += dr("lat")
            Counter_long += dr("lon")
        Next

        counter_lat = counter_lat / dt_bounds.Rows.Count
        Counter_long = Counter_long / dt_bounds.Rows.Count
        _myBCGmap.Position = New PointLatLng(counter_lat, Counter_long)
    End Sub

    ''' <summary>
    ''' Collects the checked area leaves into zones, draws them with LoadArea and makes all polygons
    ''' clickable. If labels are ticked, it adds a text marker at the middle of every polygon in the
    ''' shared overlay.
    ''' </summary>
    Private Sub TS_btn_LOAD_Click(sender As Object, e As EventArgs) Handles TS_btn_LOAD.Click
        zones = ""
        Dim nodo As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
        For Each nodo In Me.MultiColumnTreeView1.Nodes
            GetSelectedNodesTactic(nodo.Nodes)
        Next
        LoadArea()
        For j = 0 To polygons.Polygons.Count - 1

            polygons.Polygons(j).IsHitTestVisible = True

        Next
        If TS_CKBX_POLY_LABELS.Checked Then
            Dim nm_area As String = ""
            For jj = 0 To Utilities.polygons.Polygons.Count - 1

                If Utilities.polygons.Polygons(jj).Tag Is Nothing Then

                Else
                    ' The label text is the polygon Tag, which LoadArea sets to the AREA_ID. Line
                    ' breaks are replaced with spaces.
                    nm_area = Convert.ToString(Class1.NZ(Utilities.polygons.Polygons(jj).Tag, "").ToString.Replace(vbCrLf, " "))
                End If

                Dim label_ As String = Convert.ToString(Utilities.polygons.Polygons(jj).Name) & " - " & nm_area

                objectsMark.Markers.Add(Utilities.TextIcon(_myBCGmap, Utilities.CalculateMiddlePoint(Utilities.polygons.Polygons(jj).Points), Convert.ToString(nm_area)))
            Next
        Else
            ' Unticking labels clears all text markers from objectsMark.
            objectsMark.Markers.Clear()
        End If

    End Sub

    ''' <summary>
    ''' Recomputes outlet membership and the outlet count for the clicked area.
    ''' </summary>
    Private Sub UpdateOUTLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateOUTLToolStripMenuItem.Click
        UpdateAREA(Clicked_Polygon_Node)
    End Sub

    ''' <summary>
    ''' Saves a SQL condition limiting outlets to this area's AREAS_OUTL members. It is stored as
    ''' the OUTL_FILTER setting.
    ''' </summary>
    Private Sub FilterAreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FilterAreaToolStripMenuItem.Click
        AREA_ID = Clicked_Polygon_Node
        My.Settings.OUTL_FILTER = "OUTL.outl_id in (Select outl_id from AREAS_OUTL where  AREAS_OUTL.AREA_ID =" & AREA_ID & ")"
        My.Settings.Save()
    End Sub

    Private Sub QueryGeneratorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QueryGeneratorToolStripMenuItem.Click
        AREA_ID = Clicked_Polygon_Node

        ' Bounds is refreshed first, so the ST_CONTAINS condition given to the query generator
        ' uses the current outline.
        SaveBounds()

        Dim frm As New frmQueryGeneratorProd
        frm.FROM_STR_RT.Text = "OUTL"
        frm.Where_str.Text = "ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=" & AREA_ID.ToString & "), point(OUTL.LATY_NUM, OUTL.LONX_NUM))"
        frm.Show()
    End Sub

    Private Sub TS_MNU_Set_POLY_LABELS(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click


    End Sub

    ''' <summary>
    ''' Recounts the outlets inside each checked area's stored Bounds and writes the count to
    ''' N_OUTLETS. The walk goes through exactly three levels below the top-level nodes, so only
    ''' leaves at that depth are counted.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Dim nodo As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv

        For Each nodo In Me.MultiColumnTreeView1.Nodes
            For Each nodo1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodo.Nodes
                For Each nodo2 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodo1.Nodes
                    For Each nodo3 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodo2.Nodes
                        If nodo3.Checked And nodo3.Level = 4 Then
                            Dim calcula_n_outlets As Integer = BD.QueryView("SELECT COUNT(*) FROM OUTL where " & " ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=" & nodo3.Tag & "), point( LATY_NUM, LONX_NUM))").Rows(0).Item(0)

                            BD.QueryUpdate("Update AREAS Set N_OUTLETS =" & calcula_n_outlets & " Where AREA_ID=" & nodo3.Tag & ";")
                        End If
                    Next

                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Keeps the button face equal to the selected colour. Assigning the value it already has
    ''' raises no further change event.
    ''' </summary>
    Private Sub ColorPickerButton1_BackColorChanged(sender As Object, e As EventArgs) Handles ColorPickerButton1.BackColorChanged

        ColorPickerButton1.BackColor = ColorPickerButton1.SelectedColor


    End Sub

    Private Sub PointsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PointsToolStripMenuItem.Click
        Dim dt As DataTable
        KML_Handling.Create_Custom_KML(dt, False)
    End Sub

    ''' <summary>
    ''' Exports the clicked area as KML.
    ''' </summary>
    Private Sub AreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AreaToolStripMenuItem.Click
        AREA_ID = Clicked_Polygon_Node
        KML_Handling.Create_AREA_KML(AREA_ID)
    End Sub
End Class
