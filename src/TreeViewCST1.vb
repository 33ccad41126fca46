' Builds a tree with the market or one area at the root, then products, then a MARKET node and
' brand nodes, then outlets, and fills DataGridView1 with statistics for whichever node the user
' left-clicks. TreeView_Load runs one outlet query and splits its rows in memory per product and
' brand, storing "id/type" in each outlet node's Tag. NodeMouseClick works out the product code
' from the node's ancestors and calls Populate_Grid with the node level and either a brand filter
' or an outlet ID. Populate_Grid picks one SQL text by level, area and product, appends a market
' summary row, records the comparison values in Grid_Averages and Indice_Global, and colors cells
' red or blue against them; the header click handler repaints from those stored values. Checking
' nodes builds the shared gTreeCheckNodeWhere clause of outlet IDs, which limits cascading checks
' by type of operation and feeds the automatic tactics form.
Imports System.Data.SqlClient
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Windows.Forms.Grid
Imports System.Math

''' <summary>
''' The grid relies on class-level state that Populate_Grid keeps in step: Indice_Global, dgv_Labels
''' and Grid_Averages describe the grid last filled. The header click handler reads them together
''' with Producto to repaint that grid.
''' </summary>
Public Class TreeViewCST1
    ''' <summary>
    ''' Last captured window bitmap. GetFormImage disposes the previous one before storing a new
    ''' one, and btn_Copy_Click places it on the clipboard.
    ''' </summary>
    Dim formImage As Bitmap
    ''' <summary>
    ''' Outlet ID taken from the text of the level-3 node last right-clicked.
    ''' MapaToolStripMenuItem_Click uses it to look up that outlet's coordinates, and it holds 0
    ''' until an outlet node has been right-clicked.
    ''' </summary>
    Dim estacion As Double
    Dim cSCBMenu As New ContextMenu
    ''' <summary>
    ''' Prefix placed before every window title this form sets, so the title text starts indented.
    ''' </summary>
    Private Leading_Spaces As String = "                      "
    Dim Operation_Type() As String = {"N/A", "POT", "POD", "AFIL", "OTRO", "CER.", "E.C."}
    ''' <summary>
    ''' Indexed by grid column minus an offset that depends on the level. Populate_Grid stores
    ''' column i at i - 1 for level 1 and at i - 4 for levels 2 and 3, and the header click handler
    ''' reads them back with the same offsets. With 25 slots, the level-1 single-product grid, whose
    ''' last column index is 20, fits.
    ''' </summary>
    Dim Grid_Averages(24) As Double  'holds the averages for  each column in grid
    ''' <summary>
    ''' Tree level passed to the last Populate_Grid call (1 product, 2 brand or MARKET, 3 outlet).
    ''' The header click handler uses it to pick the coloring scheme that matches the grid's column
    ''' layout.
    ''' </summary>
    Dim Indice_Global As Integer
    ''' <summary>
    ''' Populate_Grid replaces this with a language-specific set. Index 0 is the brand column alias
    ''' and also the column that receives the market label, 1 is the outlet count alias, 2 is the
    ''' label written into the market row, and 3 is the outlet ID alias. Until the first
    ''' Populate_Grid call every entry is empty.
    ''' </summary>
    Dim dgv_Labels() As String = {"", "", "", "", "", "", "", ""}
    Dim CallBack As Image.GetThumbnailImageAbort = New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' 0 means the whole market. A positive value puts the area name at the root, and it makes the
    ''' tree query and every grid query join AREAS_OUTL so that only that area's outlets are kept.
    ''' </summary>
    Dim myArea_ID As Integer = 0
    ''' <summary>
    ''' Group name used in every join on LK.LK_GRP_NAME. TreeView_Load sets it: the four listed
    ''' Model values all give the same literal, while any other Model leaves it empty.
    ''' </summary>
    Private TYPE_OF_OPERATION As String = ""
    ''' <summary>
    ''' GDI BitBlt, which copies a rectangle of pixels from one device context to another; the two
    ''' form capture methods use it.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr,
                                        ByVal nXDest As Integer,
                                        ByVal nYDest As Integer,
                                        ByVal nWidth As Integer,
                                        ByVal nHeight As Integer,
                                        ByVal hdcSrc As IntPtr,
                                        ByVal nXSrc As Integer,
                                        ByVal nYSrc As Integer,
                                        ByVal dwRop As Int32) As Long

    ''' <summary>
    ''' Sets the area filter. It must run before the form's Load event, because TreeView_Load reads
    ''' myArea_ID to choose the root node text and the outlet query.
    ''' </summary>
    Sub ini_(ByVal id As Integer)
        myArea_ID = id
    End Sub
    ''' <summary>
    ''' Target of the CallBack delegate; returning False tells Image.GetThumbnailImage never to
    ''' abort.
    ''' </summary>
    Function MycallBack() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Builds the whole tree in one pass: a root (area or market), one node per modeled product,
    ''' and under each a MARKET node holding all outlets of that product plus one node per brand
    ''' holding that brand's outlets. An outlet therefore normally appears both under MARKET and
    ''' under its brand. For the LAGAS and NAGAS models it adds a G&amp;D node built the same way
    ''' from products 1 and 2. Any exception stops the build, keeps the nodes added so far, and is
    ''' shown in a message box.
    ''' </summary>
    Private Sub TreeView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Model = "JPCST" Then
            TYPE_OF_OPERATION = "TYPE_OF_OPERATION"
        ElseIf Model = "CLSUPER" Then
            TYPE_OF_OPERATION = "TYPE_OF_OPERATION"
        ElseIf Model = "HOCST" Then
            TYPE_OF_OPERATION = "TYPE_OF_OPERATION"
        ElseIf Model = "LAGAS" Or Model = "NAGAS" Then
            TYPE_OF_OPERATION = "TYPE_OF_OPERATION"
        End If
        Dim sqlstatement, sqlstatement2, Area_Id As String
        Dim nodeMkt, nodeIdes, nodeProd, nodeOutl As TreeNode
        Dim clave As String
        Dim Dt_Treeview As New DataTable
        Dim DeltaRw As DataRow
        Dim dt_grid As New DataTable
        Dim dt_brand As DataTable
        Dim dt_prod_brands As DataTable
        Dim Prod_desc As String = ""
        Dim ShowClosedOUTL As String = ""
        ' When the setting is off, this fragment is appended to the outlet query so outlets whose
        ' Calc_Vol is not positive are left out. Populate_Grid builds the same fragment again for
        ' its level-2 and level-3 queries.
        If My.Settings.ShowClosedOUTL = True Then
            ShowClosedOUTL = ""
        Else
            ShowClosedOUTL = "  And (Calc_Vol>0)"
        End If

        ' ImageKey values set below are looked up in this shared list. Outlet and brand nodes use
        ' the brand name plus ".BMP" when such a file exists in Logos_Dir, and "BLANCA.BMP"
        ' otherwise.
        TreeView1.ImageList = Utilities.photoList
        ' Clearing first means each Load starts from an empty tree.
        TreeView1.Nodes.Clear()
        Try
            'carga arbol
            Dim myarea As DataTable
            If myArea_ID > 0 Then

                ' Rows(0) assumes the area exists. An unknown ID raises an exception that the
                ' Catch below reports, and the tree stays empty because nothing has been added
                ' yet.
                myarea = BD.QueryView("select area_name from AREAS where area_id=" & myArea_ID)
                Area_Id = myarea.Rows(0)(0).ToString().ToUpper()
                Me.Text = Leading_Spaces & Area_Id
                nodeMkt = TreeView1.Nodes.Add(Area_Id)
            Else
                Me.Text = Leading_Spaces & Market_Name
                nodeMkt = TreeView1.Nodes.Add(Market_Name)
            End If

            nodeMkt.SelectedImageKey = "DORVANEX1.BMP"
            nodeMkt.ImageKey = "DORVANEX1.BMP"
            nodeMkt.TreeView.ShowPlusMinus = True
            ' The area variant joins AREAS_OUTL on the area ID so only that area's outlets are
            ' loaded. Both variants keep only TACTIC_ID=0 rows and add the Calc_Vol filter from
            ' ShowClosedOUTL.
            If myArea_ID > 0 Then
                ' MySQL CONCAT returns NULL when any argument is NULL, so a missing LK
                ' description is replaced by an empty string to keep the outlet's name.
                sqlstatement = "SELECT  VVSR_TAC.OUTL_ID," &
                            "concat(OUTL_NAME,' ',IFNULL(LK." & Utilities.Language & ",'')) as OUTL_NAME," &
                            " Br_name,Ref_Prod,type_of_Operation as type_of_Operation " &
                            "From VVSR_TAC left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=type_of_Operation) " &
                            "inner join AREAS_OUTL on (AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and TACTIC_ID=0 and AREAS_OUTL.AREA_ID=" & myArea_ID & ") " &
                            " Where TACTIC_ID=0 " & ShowClosedOUTL
            Else
                sqlstatement = "SELECT  OUTL_ID," &
                            "concat(OUTL_NAME,' ',IFNULL(LK." & Utilities.Language & ",'')) as OUTL_NAME," &
                            " Br_name,Ref_Prod,type_of_Operation as type_of_Operation " &
                            "From VVSR_TAC left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=type_of_Operation) " &
                            "Where TACTIC_ID=0 " & ShowClosedOUTL
            End If


            dt_grid.Rows.Clear()
            ' The outlets are loaded once and then split in memory with DataTable.Select per
            ' product and per brand, so the loops below do not query outlets again.
            dt_grid = BD.queryDataTable(sqlstatement) 'All the outlets in the MWS, Ref_Prod is used to pick the color of the logo in the tree
            dt_brand = New DataTable
            ' The loop below runs once per row here, giving one product node per modeled product.
            dt_brand = BD.queryDataTable("Select PROD_DESC_TXT, Ref_Prod From PRODS Where modeled=1")
            'Creates the different nodes for red product brands,grouped by Ref_Prod
            'Then add the outlets having that Ref_Prod to the Brand Node
            If dt_brand.Rows.Count > 0 Then
                ' For each modeled product, the loop adds the product node, then its MARKET node
                ' with all outlets of that Ref_Prod, then one node per brand of that product with
                ' positive TOTAL_Vol, in descending N_Sites order.
                For i As Integer = 0 To dt_brand.Rows.Count - 1
                    Dt_Treeview.Rows.Clear()
                    sqlstatement = "Select Brand.BR_NAME FROM Brand WHERE (((Brand.Ref_Prod)=" & dt_brand.Rows(i)("Ref_Prod") & ")) ORDER BY Brand.N_Sites DESC;"
                    Dt_Treeview = BD.queryDataTable(sqlstatement)
                    ' Rows(0) exists here because this Ref_Prod comes from a modeled PRODS row
                    ' read just above.
                    Prod_desc = BD.QueryView("Select PROD_DESC_TXT, Ref_Prod From PRODS Where Ref_Prod=" & dt_brand.Rows(i)("Ref_Prod") & " and modeled=1").Rows(0)(0).ToString()
                    Prod_desc = Translated_Str(Prod_desc)
                    ' The translated description is both the node key (Name) and its text.
                    ' NodeMouseClick later matches Parent.Name against Translated_Str of each
                    ' PRODS description to recover the product, so both places must translate the
                    ' same way.
                    nodeIdes = nodeMkt.Nodes.Add(Prod_desc, Prod_desc, 1, 0)
                    nodeIdes.ImageKey = "WORLD.BMP"
                    nodeIdes.SelectedImageKey = "WORLD.BMP"
                    'add mercado for the selected product node
                    nodeProd = nodeIdes.Nodes.Add("MARKET", "MARKET", 1, 1)

                    nodeProd.SelectedImageKey = "WORLD.BMP"
                    nodeProd.ImageKey = "WORLD.BMP"

                    'create the selectd product brand child nodes
                    'get all the outlets having that Ref_Prod
                    Dim dr_arr() As DataRow = dt_grid.Select(" Ref_Prod= " & dt_brand.Rows(i)("Ref_Prod") & "")
                    For Each DeltaRw In dr_arr
                        ' The key is the outlet ID and the text is "id/name". The right-click
                        ' handler reads the ID back from the text before the first "/".
                        nodeOutl = nodeProd.Nodes.Add(DeltaRw("OUTL_ID"), DeltaRw("OUTL_ID") & "/" & DeltaRw("OUTL_NAME"), 2, 2)
                        'icons for stores
                        If IO.File.Exists(Utilities.Logos_Dir & DeltaRw("Br_name").ToString().Trim() & ".BMP") Then
                            clave = DeltaRw("Br_name") & ".BMP"
                        Else
                            clave = "BLANCA.BMP"
                        End If
                        ' The Tag is "id/type", e.g. "1234/2". GetOUTL_IDfromTAg takes the part
                        ' before the slash, and NodosCheckRecursiveForTypeOper compares the part
                        ' after it with the types of the checked outlets.
                        nodeOutl.Tag = DeltaRw("OUTL_ID") & "/" & DeltaRw("TYPE_OF_OPERATION")
                        nodeOutl.ImageKey = clave
                        nodeOutl.SelectedImageKey = clave
                    Next
                    'create nodes  with the corresponding data->brands for each outlet
                    sqlstatement = "Select Distinct Brand.BR_NAME FROM Brand WHERE (Brand.Ref_Prod=" & dt_brand.Rows(i)("Ref_Prod") & " And TOTAL_Vol>0) ORDER BY Brand.N_Sites DESC;"
                    dt_prod_brands = BD.queryDataTable(sqlstatement)
                    For p As Integer = 0 To dt_prod_brands.Rows.Count - 1
                        ' The brand node's key and text are the brand name; NodeMouseClick turns
                        ' the text into the BR_Name filter passed to Populate_Grid.
                        nodeProd = nodeIdes.Nodes.Add(dt_prod_brands.Rows(p)("Br_name"), dt_prod_brands.Rows(p)("Br_name"), 1, 1)
                        'pick the color of the brand logo
                        If IO.File.Exists(Utilities.Logos_Dir & dt_prod_brands.Rows(p)("Br_name").ToString().Trim() & ".BMP") Then
                            clave = dt_prod_brands.Rows(p)("Br_name") & ".BMP"
                        Else
                            clave = "BLANCA.BMP"
                        End If
                        nodeProd.ImageKey = clave
                        nodeProd.SelectedImageKey = clave
                        'add outlets to node->brand
                        Dim dr_arr2() As DataRow = dt_grid.Select("(Ref_Prod= " & dt_brand.Rows(i)("Ref_Prod") & ")  And Br_name = '" & dt_prod_brands.Rows(p)("Br_name").ToString().Replace("'", "''") & "'")
                        For Each DeltaRw In dr_arr2
                            nodeOutl = nodeProd.Nodes.Add(DeltaRw("OUTL_ID"), DeltaRw("OUTL_ID") & "/" & DeltaRw("OUTL_NAME"), 2, 2)
                            If IO.File.Exists(Utilities.Logos_Dir & DeltaRw("Br_name") & ".BMP") Then
                                clave = DeltaRw("Br_name") & ".BMP"
                            Else
                                clave = "BLANCA.BMP"
                            End If
                            nodeOutl.ImageKey = clave
                            nodeOutl.SelectedImageKey = clave
                            nodeOutl.Tag = DeltaRw("OUTL_ID") & "/" & DeltaRw("TYPE_OF_OPERATION")
                        Next
                    Next
                    Dt_Treeview.Dispose()
                Next
            End If
            'BusCarga Aqui vemos para cargar todos los diferentes operadores
            If Model = "LAGAS" Or Model = "NAGAS" Then
                nodeIdes = nodeMkt.Nodes.Add("G&D", "G&D", 1, 0)
                nodeIdes.ImageKey = "WORLD.bmp"
                nodeIdes.SelectedImageKey = "WORLD.bmp"
                nodeProd = nodeIdes.Nodes.Add("MERCADO", "MERCADO", 1, 1)
                nodeProd.SelectedImageKey = "WORLD.bmp"
                nodeProd.ImageKey = "WORLD.bmp"
                'create the selectd product brand child nodes
                If myArea_ID > 0 Then
                    ' dt_grid is replaced here with the outlets of products 1 and 2, using the
                    ' same area and LK joins as above. Only the G&D nodes built below use it.
                    dt_grid = BD.QueryView("SELECT distinct VVSR_TAC.OUTL_ID,concat(OUTL_NAME,' ',IFNULL(LK." & Utilities.Language & ",'')) as OUTL_NAME, " &
                        "Br_name,Ref_Prod,type_of_Operation as TYPE_OF_OPERATION From VVSR_TAC left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=type_of_Operation)" &
                        " inner join AREAS_OUTL on (AREAS_OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and TACTIC_ID=0 and AREAS_OUTL.AREA_ID=" & myArea_ID & " )" &
                        " Where TACTIC_ID=0 and (Ref_Prod=1 or Ref_Prod=2) order by OUTL_ID")
                Else
                    dt_grid = BD.QueryView("SELECT distinct OUTL_ID,concat(OUTL_NAME,' ',IFNULL(LK." & Utilities.Language & ",'')) as OUTL_NAME, " &
                        "Br_name,Ref_Prod,type_of_Operation as TYPE_OF_OPERATION From VVSR_TAC left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=type_of_Operation)" &
                        " Where TACTIC_ID=0 and (Ref_Prod=1 or Ref_Prod=2) order by OUTL_ID")
                End If
                ' The filter takes every loaded row with a positive outlet ID, and all of them go
                ' under the MERCADO node.
                Dim dr_arr() As DataRow = dt_grid.Select("OUTL_ID>0")
                For Each DeltaRw In dr_arr
                    nodeOutl = nodeProd.Nodes.Add(DeltaRw("OUTL_ID"), DeltaRw("OUTL_ID") & "/" & DeltaRw("OUTL_NAME"), 2, 2)
                    If IO.File.Exists(Utilities.Logos_Dir & DeltaRw("Br_name") & ".BMP") Then
                        clave = DeltaRw("Br_name") & ".BMP"
                    Else
                        clave = "BLANCA.BMP"
                    End If
                    nodeOutl.ImageKey = clave
                    nodeOutl.SelectedImageKey = clave
                    nodeOutl.Tag = DeltaRw("OUTL_ID") & "/" & DeltaRw("TYPE_OF_OPERATION")
                Next
                Dt_Treeview.Rows.Clear()
                ' Unlike the per-product brand list, this one has no TOTAL_Vol filter, so every
                ' brand of products 1 and 2 gets a node, even one with no outlets in dt_grid.
                sqlstatement = "Select Distinct Brand.BR_NAME FROM Brand WHERE (Brand.Ref_Prod=1 Or Ref_Prod=2) ORDER BY Brand.N_Sites DESC;"
                Dt_Treeview = BD.queryDataTable(sqlstatement)
                If Dt_Treeview.Rows.Count > 0 Then
                    For i As Integer = 0 To Dt_Treeview.Rows.Count - 1
                        DeltaRw = Dt_Treeview.Rows(i)
                        nodeProd = nodeIdes.Nodes.Add(DeltaRw("Br_name"), DeltaRw("Br_name"), 1, 1)
                        If IO.File.Exists(Utilities.Logos_Dir & DeltaRw("Br_name") & ".BMP") Then
                            clave = DeltaRw("Br_name") & ".BMP"
                        Else
                            clave = "BLANCA.BMP"
                        End If
                        nodeProd.ImageKey = clave
                        nodeProd.SelectedImageKey = clave
                        ' Same quote doubling as in the product loop, here for the brand filter on
                        ' the G&D outlet rows.
                        Dim ArrBrand() As DataRow = dt_grid.Select("Br_name = '" & DeltaRw("Br_name").ToString().Replace("'", "''") & "'")

                        For Each myrow In ArrBrand
                            nodeOutl = nodeProd.Nodes.Add(myrow("OUTL_ID"), myrow("OUTL_ID") & "/" & myrow("OUTL_NAME"), 2, 2)
                            If IO.File.Exists(Utilities.Logos_Dir & myrow("Br_name") & ".BMP") Then
                                clave = myrow("Br_name") & ".BMP"
                            Else
                                clave = "BLANCA.BMP"
                            End If
                            nodeOutl.ImageKey = clave
                            nodeOutl.SelectedImageKey = clave
                            nodeOutl.Tag = myrow("OUTL_ID") & "/" & myrow("TYPE_OF_OPERATION")
                        Next
                    Next
                End If
            End If
            Dt_Treeview.Dispose()
            ' Grid appearance is set once here; Populate_Grid reapplies only the Fill sizing mode
            ' and its own per-column settings.
            With DataGridView1
                .AutoResizeColumns()
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .AllowUserToResizeColumns = True
                .EnableHeadersVisualStyles = False
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' RGB builds an OLE color integer, which FromOle converts to a Color for the
                ' alternating rows.
                .AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(211, 222, 229))
                .ColumnHeadersHeight = 40
            End With
        Catch ex As Exception
            ' Any failure while building the tree ends up here, and the code after the Try still
            ' runs.
            MsgBox(ex.Message)
        End Try
        ' Runs after the Try whether or not the tree build failed.
        Dt_Treeview.Dispose()
        ' Scrolls so the first product node is visible. The node counts are checked first because
        ' a failed build can leave the tree empty or holding only the root.
        If TreeView1.Nodes.Count > 0 AndAlso TreeView1.Nodes(0).Nodes.Count > 0 Then TreeView1.Nodes(0).Nodes(0).EnsureVisible()
        VerticalSplitContainer.BorderStyle = BorderStyle.Fixed3D
        VerticalSplitContainer.Panel2.Enabled = True
        VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True
        ' The grid panel stays hidden until a left click on a node at level 1 to 3 fills it.
        VerticalSplitContainer.Panel2Collapsed = True
    End Sub


    ''' <summary>
    ''' Walks the tree depth first and adds the outlet ID from the Tag of each checked node; the
    ''' same list instance gathers the results at every depth.
    ''' </summary>
    Private Sub GetSelectedNodes(nodes As TreeNodeCollection, ByRef list As List(Of String))
        For Each n As TreeNode In nodes
            If n.Checked Then
                list.Add(GetOUTL_IDfromTAg(n.Tag))
            End If
            GetSelectedNodes(n.Nodes, list)
        Next
    End Sub
    ''' <summary>
    ''' Cancels label editing for the root only. Its FullPath, e.g. "AREA", contains no
    ''' PathSeparator, whereas a child's, e.g. "AREA\Product", does.
    ''' </summary>
    Private Sub TreeView1_BeforeLabelEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView1.BeforeLabelEdit
        e.CancelEdit = (e.Node.FullPath.IndexOf(TreeView1.PathSeparator) = -1)
    End Sub

    ''' <summary>
    ''' Re-entrancy guard for TreeView1_AfterCheck. Setting Checked inside that handler raises
    ''' AfterCheck again, and the flag makes those nested calls do nothing.
    ''' </summary>
    Dim flagCheckNode As Boolean = False
    Dim ISCB As Integer = 0
    ''' <summary>
    ''' Selects the clicked node first so SelectedNode and the context menu refer to it. Right
    ''' clicks show the menu items for the node's level; left clicks on levels 1 to 3 resolve the
    ''' product code into Producto and call Populate_Grid, after which column formats are applied by
    ''' value type.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        Try
            TreeView1.SelectedNode = e.Node
            ' Tree levels are 0 root, 1 product or G&D, 2 MARKET, MERCADO or brand, and 3 outlet.
            ' The root shows MyMenu2 items 0 and 1, a product shows items 2 and 5, and a level-2
            ' node shows items 2 to 5.
            If e.Button = MouseButtons.Right And e.Node.Level = 0 Then
                TreeView1.ContextMenuStrip = MyMenu2
                MyMenu2.Items(0).Visible = True
                MyMenu2.Items(1).Visible = True
                MyMenu2.Items(2).Visible = False
                MyMenu2.Items(3).Visible = False
                MyMenu2.Items(4).Visible = False
                MyMenu2.Items(5).Visible = False
            ElseIf e.Button = MouseButtons.Right And e.Node.Level = 1 Then
                TreeView1.ContextMenuStrip = MyMenu2
                MyMenu2.Items(0).Visible = False
                MyMenu2.Items(1).Visible = False
                MyMenu2.Items(2).Visible = True
                MyMenu2.Items(3).Visible = False
                MyMenu2.Items(4).Visible = False
                MyMenu2.Items(5).Visible = True
            ElseIf e.Button = MouseButtons.Right And e.Node.Level = 2 Then
                TreeView1.ContextMenuStrip = MyMenu2
                MyMenu2.Items(0).Visible = False
                MyMenu2.Items(1).Visible = False
                MyMenu2.Items(2).Visible = True
                MyMenu2.Items(3).Visible = True
                MyMenu2.Items(4).Visible = True
                MyMenu2.Items(5).Visible = True

            ElseIf e.Button = MouseButtons.Right And e.Node.Level = 3 Then
                ' Outlet nodes switch the tree to MiMenu and show its first three items, while
                ' every MyMenu2 item is hidden.
                TreeView1.ContextMenuStrip = MiMenu
                MyMenu2.Items(0).Visible = False
                MyMenu2.Items(1).Visible = False
                MyMenu2.Items(2).Visible = False
                MyMenu2.Items(3).Visible = False
                MyMenu2.Items(4).Visible = False
                MyMenu2.Items(5).Visible = False
                MiMenu.Items(0).Visible = True
                MiMenu.Items(1).Visible = True
                MiMenu.Items(2).Visible = True

                Dim iii As Integer = 0
                Dim KeyNodeStart As Integer = 1
                Dim KeyNodeLen As Integer = Len(Class1.NZ(Val(e.Node.Text), 1))
                ' Load builds outlet text as "id/name", so the ID is the text before the first
                ' slash. For "1234/Store", InStr gives 5 and Mid(text, 1, 4) gives "1234", which
                ' goes into estacion for the map menu.
                iii = InStr(KeyNodeStart, e.Node.Text, "/")
                estacion = Mid(e.Node.Text, KeyNodeStart, iii - KeyNodeStart)

            ElseIf e.Button = MouseButtons.Left And e.Node.Level = 0 Then
                ' A left click on the root only hides the grid panel.
                VerticalSplitContainer.Panel2Collapsed = True
            ElseIf e.Button = MouseButtons.Left And e.Node.Level = 1 Then
                VerticalSplitContainer.Panel2Collapsed = True
                DataGridView1.Visible = True
                Dim dt_tipo2 As New DataTable
                dt_tipo2 = BD.queryDataTable("Select PROD_DESC_TXT, Ref_Prod From PRODS Where modeled=1")

                Dim FLAG As Boolean = False
                ' The loop runs one step past the last row. If no modeled product's translated
                ' description equals the node text, the extra step i = Rows.Count selects product
                ' code 5 (G&D). With two modeled products, i takes 0 and 1 for the rows and 2 for
                ' the fallback.
                For i = 0 To dt_tipo2.Rows.Count
                    If i < dt_tipo2.Rows.Count Then
                        If e.Node.Text = Translated_Str(dt_tipo2.Rows(i)(0).ToString) Then
                            ' Producto is also read by the header click handler to choose its
                            ' coloring scheme.
                            Producto = dt_tipo2.Rows(i)(1)
                            Me.Text = Leading_Spaces & Market_Name & " | " & dt_tipo2.Rows(i)(0).ToString()
                            FLAG = True
                            Exit For
                        End If
                    End If
                    If i = dt_tipo2.Rows.Count Then
                        Producto = 5
                        Me.Text = Leading_Spaces & Market_Name & " | G&D"
                        FLAG = True
                    End If
                Next
                If FLAG = False Then
                    Producto = Active_Product
                End If

                dt_tipo2.Dispose()
                ' MARKET and MERCADO nodes give no filter. Any other node gives an "And
                ' VVSR.BR_Name='...'" fragment, with backslashes and single quotes doubled for the
                ' MySQL string literal, so A'B becomes 'A''B'. At level 1, Populate_Grid does not
                ' read this argument.
                Dim entidad = If(e.Node.Text = "MERCADO" Or e.Node.Text = "MARKET", "", "And VVSR.BR_Name='" & e.Node.Text.Replace("\", "\\").Replace("'", "''") & "'")
                Populate_Grid(Producto, e.Node.Level, entidad)
                ' The panel is shown only after Populate_Grid has filled the grid.
                VerticalSplitContainer.Panel2Collapsed = False
                VerticalSplitContainer.Panel2.Enabled = True
                VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True
            ElseIf e.Button = MouseButtons.Left And e.Node.Level = 2 Then
                Dim dt_tipo2 As New DataTable
                dt_tipo2 = BD.queryDataTable("Select PROD_DESC_TXT, Ref_Prod From PRODS Where modeled=1")
                Dim FLAG As Boolean = False
                For i = 0 To dt_tipo2.Rows.Count
                    If i < dt_tipo2.Rows.Count Then
                        ' A brand or MARKET node's parent is the product node, whose Name is the
                        ' translated description set in Load. The G&D parent matches no
                        ' description and falls through to code 5.
                        If e.Node.Parent.Name = Translated_Str(dt_tipo2.Rows(i)(0).ToString) Then
                            Producto = dt_tipo2.Rows(i)(1)
                            Me.Text = Leading_Spaces & Market_Name & " | " & dt_tipo2.Rows(i)(0) & " | " & e.Node.Text
                            FLAG = True
                            Exit For
                        End If
                    ElseIf i = dt_tipo2.Rows.Count Then
                        Producto = 5
                        Me.Text = Leading_Spaces & Market_Name & " | G&D"
                        FLAG = True

                    End If
                Next
                dt_tipo2.Dispose()
                DataGridView1.Visible = True
                If FLAG = False Then
                    Producto = Active_Product
                End If
                ' Same filter rule as at level 1; here Populate_Grid appends the fragment to the
                ' outlet query's WHERE clause.
                Populate_Grid(Producto, e.Node.Level, IIf(e.Node.Text = "MERCADO" Or e.Node.Text = "MARKET", "", "And VVSR.BR_Name='" & e.Node.Text.Replace("\", "\\").Replace("'", "''") & "'"))
                VerticalSplitContainer.Panel2Collapsed = False
                VerticalSplitContainer.Panel2.Enabled = True
                VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True

            ElseIf e.Button = MouseButtons.Left And e.Node.Level = 3 Then
                Dim dt_tipo2 As New DataTable
                Dim FLAG As Boolean = False
                dt_tipo2 = BD.queryDataTable("Select PROD_DESC_TXT, Ref_Prod From PRODS Where modeled=1")
                ' An outlet's grandparent is the product node: outlet, then brand or MARKET, then
                ' product.
                Dim pn As TreeNode = e.Node.Parent
                For i = 0 To dt_tipo2.Rows.Count
                    If i < dt_tipo2.Rows.Count Then
                        If pn.Parent.Name = Translated_Str(dt_tipo2.Rows(i)(0).ToString) Then
                            Producto = dt_tipo2.Rows(i)(1)
                            Me.Text = Leading_Spaces & Market_Name & " | " & dt_tipo2.Rows(i)(0).ToString() & " | " & e.Node.Text
                            FLAG = True
                            Exit For
                        End If

                    ElseIf i = dt_tipo2.Rows.Count Then
                        Producto = 5
                        Me.Text = Leading_Spaces & Market_Name & " | G&D"
                        FLAG = True
                    End If
                Next
                dt_tipo2.Dispose()
                If FLAG = False Then
                    Producto = Active_Product
                    Me.Text = Leading_Spaces & Market_Name & " | " & NZ(BD.QueryView("Select max(PROD_DESC_TXT) From PRODS Where Ref_Prod=" & Producto).Rows(0)(0), "") & " | " & e.Node.Text
                End If
                Dim indice = 0
                VerticalSplitContainer.Panel2Collapsed = False
                VerticalSplitContainer.Panel2.Enabled = True
                VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True
                ' For outlets, the third argument is the outlet ID from the Tag. Populate_Grid
                ' uses it to read the outlet's coordinates and list the outlets within TA_Distance
                ' of it.
                Populate_Grid(Producto, e.Node.Level, GetOUTL_IDfromTAg(e.Node.Tag))
            End If
            ' Headers are translated from the column Name, which stays the SQL alias, so the name
            ' checks below and in Populate_Grid still match.
            With DataGridView1
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
                .EndEdit()
                .Refresh()
                .Parent.Refresh()
            End With
            ' Formats columns by the bound value type. This runs after Populate_Grid, so these
            ' formats replace the ones set there for integer, Double and Decimal columns. The
            ' custom "###,###,###" pattern prints zero as an empty cell.
            With DataGridView1
                For i As Integer = 0 To DataGridView1.ColumnCount - 1
                    If .Columns(i).ValueType IsNot Nothing Then
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            If .Columns(i).Name = "P. E/S" Then
                                .Columns(i).DefaultCellStyle.Format = "0.00"
                            Else
                                .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            End If
                        ' Scores get whole numbers with grouping, efficiencies and shares get two
                        ' decimals, and other floating values get up to two decimals.
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            If .Columns(i).Name = "Dmd SCR" Or .Columns(i).Name = "Var Dem" Or .Columns(i).Name = "Oper SCR" _
                                Or .Columns(i).Name = "Area SCR" Or .Columns(i).Name = "BC Scr" Then
                                .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            ElseIf .Columns(i).Name = "Eft Mcdo" Or .Columns(i).Name = "Mkt Eff" Or .Columns(i).Name = "Eft Oper" _
                                Or .Columns(i).Name = "Oper Eff" Or .Columns(i).Name = "P. E/S" Or .Columns(i).Name.ToUpper = "OUT SHR" Then
                                .Columns(i).DefaultCellStyle.Format = "0.00"
                            Else
                                .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                            End If
                        End If
                    End If
                Next
                ' Clearing the selection and current cell means no cell shows the selection
                ' highlight over its red or blue text.
                .ClearSelection()
                .CurrentCell = Nothing
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts an image column named Brand at position 1 that shows a copy of Quadator.BMP from
    ''' Logos_Dir in every row.
    ''' </summary>
    Public Sub logo()
        Dim Col As New DataGridViewImageColumn
        Dim IMAGE As New Bitmap(Logos_Dir & "Quadator.BMP")
        With Col
            .Image = New Bitmap(IMAGE)
            .Name = "Brand"
            .HeaderText = "Brand"
        End With
        DataGridView1.Columns.Insert(1, Col)
    End Sub

    ''' <summary>
    ''' Repaints the coloring after a header click, which can reorder the rows. It compares against
    ''' the values stored in Grid_Averages rather than the last row, because after a sort the market
    ''' row need not be last.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
        Handles DataGridView1.ColumnHeaderMouseClick
        With DataGridView1
            If Producto <> 5 Then
                ' In outlet grids (levels 2 and 3), columns 5 to 9 are compared with their left
                ' neighbour, following the volume steps from Loc Vol to Calc Vol. Columns 10 to 18
                ' are compared with the market averages.
                If Indice_Global = 2 Or Indice_Global = 3 Then
                    For col = 5 To 9
                        For i = 0 To .RowCount - 1
                            ' Skips the market row, whose Brand column (index 2) holds
                            ' dgv_Labels(2), and paints that row blue and bold instead.
                            If (.Item(1, i).Value.ToString <> dgv_Labels(2) And (NZ(.Item(2, i).Value, 0) <> dgv_Labels(2))) Then
                                If NZ(.Item(col, i).Value, 0) < NZ(.Item(col - 1, i).Value, 0) Then
                                    .Item(col, i).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(col, i).Value, 0) > NZ(.Item(col - 1, i).Value, 0) Then
                                    .Item(col, i).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col, i).Style.ForeColor = Color.Black
                                End If
                            End If
                            If .Item(2, i).Value.ToString = dgv_Labels(2) Then
                                .Rows(i).DefaultCellStyle.BackColor = Color.CornflowerBlue
                                .Rows(i).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                            End If
                        Next
                    Next
                    For col = 10 To 18
                        For i = 0 To DataGridView1.Rows.Count - 1
                            ' Grid_Averages(col - 4) matches how Populate_Grid stored the
                            ' outlet-grid averages: column 10 was stored at index 6.
                            If (NZ(.Item(col, i).Value, 0) < Grid_Averages(col - 4) And NZ(.Item(2, i).Value, 0) <> dgv_Labels(2)) Then
                                .Item(col, i).Style.ForeColor = Color.Red
                            ElseIf (NZ(.Item(col, i).Value, 0) > Grid_Averages(col - 4) And NZ(.Item(2, i).Value, 0) <> dgv_Labels(2)) Then
                                .Item(col, i).Style.ForeColor = Color.Blue
                            Else
                                .Item(col, i).Style.ForeColor = Color.Black
                            End If
                        Next
                    Next
                Else
                    ' In the product grid (level 1), column 6 (Loc Vol) and columns 12 to 20 are
                    ' compared with the stored market values at offset col - 1. Columns 7 to 11
                    ' are compared with their left neighbour.
                    Dim col As Integer = 6
                    For i = 0 To DataGridView1.Rows.Count - 1
                        ' In the product grid the market label sits in column 0, so the row whose
                        ' column 0 equals dgv_Labels(2) is the market row.
                        If NZ(.Item(0, i).Value, 0) <> dgv_Labels(2) Then
                            If (NZ(.Item(col, i).Value, 0) < Grid_Averages(col - 1)) Then
                                .Item(col, i).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(col, i).Value, 0) > Grid_Averages(col - 1) Then
                                .Item(col, i).Style.ForeColor = Color.Blue
                            Else
                                .Item(col, i).Style.ForeColor = Color.Black
                            End If
                        Else
                            .Rows(i).DefaultCellStyle.BackColor = Color.CornflowerBlue
                            .Rows(i).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                        End If
                    Next
                    For col = 7 To 11
                        For i = 0 To .RowCount - 1
                            If (NZ(.Item(col, i).Value, 0) < NZ(.Item(col - 1, i).Value, 0)) And (NZ(.Item(0, i).Value, 0) <> dgv_Labels(2)) Then
                                .Item(col, i).Style.ForeColor = Color.Red
                            ElseIf (NZ(.Item(col, i).Value, 0) > NZ(.Item(col - 1, i).Value, 0)) And (NZ(.Item(0, i).Value, 0) <> dgv_Labels(2)) Then
                                .Item(col, i).Style.ForeColor = Color.Blue
                            Else
                                .Item(col, i).Style.ForeColor = Color.Black
                            End If
                        Next
                    Next
                    For col = 12 To 20
                        For i = 0 To DataGridView1.Rows.Count - 1
                            If NZ(.Item(0, i).Value, 0) <> dgv_Labels(2) Then
                                If (NZ(.Item(col, i).Value, 0) < Grid_Averages(col - 1)) Then
                                    .Item(col, i).Style.ForeColor = Color.Red
                                ElseIf (NZ(.Item(col, i).Value, 0) > Grid_Averages(col - 1)) Then
                                    .Item(col, i).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col, i).Style.ForeColor = Color.Black
                                End If
                            End If
                        Next
                    Next
                End If
            ElseIf Producto = 5 Then
                For col As Integer = 5 To 7
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        If (NZ(.Item(0, i).Value, 0).ToString <> "Mercado") Or (NZ(.Item(0, i).Value, 0).ToString <> "Market") Then

                        End If
                    Next
                Next
            End If
            .ClearSelection()
            .CurrentCell = Nothing
        End With
    End Sub
    ''' <summary>
    ''' Builds and runs one SQL text chosen by Indice (the tree level), by Prod (5 means products 1
    ''' and 2 together) and by myArea_ID. It binds the result to DataGridView1, appends a market
    ''' summary row, and colors cells against that row. MyEntidad is a brand filter fragment at
    ''' level 2 and an outlet ID at level 3; it is not used at level 1.
    ''' </summary>
    Private Sub Populate_Grid(ByVal Prod As Integer, ByVal Indice As Integer, ByVal MyEntidad As String)
        ' Recorded for the header click handler, which needs to know which column layout is shown.
        Indice_Global = Indice
        ' Slots 1 to 3 hold the text for the matching level, and MySql(Indice) is the one that
        ' runs.
        Dim MySql(5) As String
        Dim count_num As Long = 0
        ' Aliases in backticks are MySQL quoted identifiers because they contain spaces or
        ' symbols, and the DataTable column names come back without the backticks. Entries 0 and 2
        ' stay unquoted: entry 0 is also used directly as a DataTable column name for the market
        ' row, and entry 2 is a cell value.
        If Language = "Spanish" Then
            dgv_Labels = {"Marca", "`# E/S`", "Mercado", "`E/S ID`", "`Vol Tot`", "`P. Mcdo`", "`P. E/S`", "`Eft Mcdo`", "`Vol Ubic`"}
        ElseIf Language = "English" Then
            dgv_Labels = {"Brand", "`# Outl`", "Market", "`OUTL ID`", "`Tol Vol`", "`Mkt Shr`", "`Out Shr`", "`Mkt Efft`", "`Loc Vol`"}
        Else
            dgv_Labels = {"Brand", "`# Outl`", "Market", "`OUTL ID`", "`Tol Vol`", "`Mkt Shr`", "`Out Shr`", "`Mkt Efft`", "`Vol Ubic`"}
        End If
        Dim ShowClosedOUTL As String = ""
        If My.Settings.ShowClosedOUTL = True Then
            ShowClosedOUTL = ""
        Else
            ShowClosedOUTL = "  And (Calc_Vol>0)"
        End If
        ' Level 1, G&D: the inner query tab1 sums Calc_VOL (V1) and LOC_Vol (V2) per outlet over
        ' products 1 and 2, and the outer query groups those outlets by brand. Out Shr is the
        ' brand's share of outlets and Mkt Shr its share of volume, both times 100, and Mkt Eff is
        ' their ratio: 10 of 50 outlets (20) with 30% of the volume gives 1.5.
        If Indice = 1 Then
            If Prod = 5 Then
                If myArea_ID > 0 Then
                    ' The area variant repeats the AREAS_OUTL join inside each denominator too, so
                    ' the shares are relative to the area's totals rather than the whole market.
                    MySql(1) = "SELECT tab1.Brd AS " & dgv_Labels(0) & ",  Count(tab1.V1) AS `# EDS`,  Sum(tab1.V1) AS `Tot Vol`,   " &
                               " (Count(tab1.V1)/(SELECT  Count(tab2.V1)  FROM  (SELECT VVSR.BR_Name As Brd, VVSR.OUTL_ID, Sum(VVSR.Calc_VOL) AS V1 " &
                               " FROM VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & " WHERE (((VVSR.Ref_Prod)=1 Or (VVSR.Ref_Prod)=2) and VVSR.CALC_VOL>0) " &
                               " GROUP BY BR_NAME, VVSR.OUTL_ID) As tab2 ))*100  As `Out Shr`,   " &
                               " Sum(tab1.V1)/( SELECT  Sum(VVSR.Calc_VOL) AS V1 FROM VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & " WHERE (((VVSR.Ref_Prod)=1 Or (VVSR.Ref_Prod)=2)) and VVSR.CALC_VOL>0)*100 As `Mkt Shr`,  " &
                               " (Sum(tab1.V1)/( SELECT  Sum(VVSR.Calc_VOL) AS V1 FROM VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & " WHERE (((VVSR.Ref_Prod)=1 Or (VVSR.Ref_Prod)=2)) and VVSR.CALC_VOL>0)*100)/ " &
                               " ((Count(tab1.V1)/(SELECT  Count(tab2.V1)  FROM  (SELECT VVSR.BR_Name As Brd, VVSR.OUTL_ID, Sum(VVSR.Calc_VOL) AS V1  " &
                               " FROM VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & " WHERE (((VVSR.Ref_Prod)=1 Or (VVSR.Ref_Prod)=2) and VVSR.CALC_VOL>0)  GROUP BY BR_NAME, VVSR.OUTL_ID) As tab2 ))*100)  as `Mkt Eff`, " &
                               " round(Avg(tab1.V1),0) AS `Vol Real`, round(Avg(tab1.V2),0) AS `Vol Ubic`  FROM " &
                               " (SELECT VVSR.BR_Name As Brd, VVSR.OUTL_ID, Sum(VVSR.Calc_VOL) AS V1, Sum(VVSR.LOC_Vol) AS V2  " &
                               " FROM (VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & ") " &
                               " WHERE(    (VVSR.Ref_Prod = 1  Or VVSR.Ref_Prod = 2)   and VVSR.CALC_VOL>0) GROUP BY VVSR.OUTL_ID)  As tab1  " &
                               " Group By tab1.Brd  Order by  Count(tab1.V1) Desc ;"
                Else
                    MySql(1) = "SELECT tab1.Brd AS " & dgv_Labels(0) & ",  Count(tab1.V1) AS `# EDS`,  Sum(tab1.V1) AS `Tot Vol`,   " &
                           " (Count(tab1.V1)/(SELECT  Count(tab2.V1)  FROM  (SELECT VVSR.BR_Name As Brd, VVSR.OUTL_ID, Sum(VVSR.Calc_VOL) AS V1 " &
                           " FROM VVSR WHERE (((VVSR.Ref_Prod)=1 Or (VVSR.Ref_Prod)=2) and VVSR.CALC_VOL>0) " &
                           " GROUP BY BR_NAME, VVSR.OUTL_ID) As tab2 ))*100  As `Out Shr`,   " &
                           " Sum(tab1.V1)/( SELECT  Sum(VVSR.Calc_VOL) AS V1 FROM VVSR WHERE (((VVSR.Ref_Prod)=1 Or (VVSR.Ref_Prod)=2)) and VVSR.CALC_VOL>0)*100 As `Mkt Shr`,  " &
                           " (Sum(tab1.V1)/( SELECT  Sum(VVSR.Calc_VOL) AS V1 FROM VVSR WHERE (((VVSR.Ref_Prod)=1 Or (VVSR.Ref_Prod)=2)) and VVSR.CALC_VOL>0)*100)/ " &
                           " ((Count(tab1.V1)/(SELECT  Count(tab2.V1)  FROM  (SELECT VVSR.BR_Name As Brd, VVSR.OUTL_ID, Sum(VVSR.Calc_VOL) AS V1  " &
                           " FROM VVSR  WHERE (((VVSR.Ref_Prod)=1 Or (VVSR.Ref_Prod)=2) and VVSR.CALC_VOL>0)  GROUP BY BR_NAME, VVSR.OUTL_ID) As tab2 ))*100)  as `Mkt Eff`, " &
                           " round(Avg(tab1.V1),0) AS `Vol Real`, round(Avg(tab1.V2),0) AS `Vol Ubic`  FROM " &
                           " (SELECT VVSR.BR_Name As Brd, VVSR.OUTL_ID, Sum(VVSR.Calc_VOL) AS V1, Sum(VVSR.LOC_Vol) AS V2  " &
                           " FROM (VVSR) " &
                           " WHERE(    (VVSR.Ref_Prod = 1  Or VVSR.Ref_Prod = 2)   and VVSR.CALC_VOL>0) GROUP BY VVSR.OUTL_ID)  As tab1  " &
                           " Group By tab1.Brd  Order by  Count(tab1.V1) Desc ;"

                End If
            Else
                ' Level 1, single product: one row per brand with its outlet count, total volume,
                ' and the same share and efficiency ratios over the product's outlets with
                ' positive Calc_Vol. These are followed by per-outlet averages of the volume steps
                ' and scores, with BC_SCR scaled by 100 and Oper Eff as average CALC_VOL over
                ' average OPER_Vol. HAVING keeps only the chosen product's groups.
                If myArea_ID > 0 Then
                    MySql(1) = "SELECT VVSR.BR_Name AS " & dgv_Labels(0) & " , Count(VVSR.CALC_VOL) AS " & dgv_Labels(1) & ", " &
                               " Sum(VVSR.CALC_VOL) AS `Tot Vol`," &
                               " Count(VVSR.CALC_VOL)/(Select Count(VVSR.Calc_VOL) From VVSR " &
                               " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & "" &
                               " Where VVSR.Ref_Prod=" & Prod & " And Calc_Vol>0)*100 As `Out Shr`, " &
                               " Sum(VVSR.CALC_VOL)/(Select Sum(VVSR.Calc_VOL) From VVSR" &
                               " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & "" &
                               " Where VVSR.Ref_Prod=" & Prod & " And Calc_Vol>0)*100 As `Mkt Shr`," &
                               " (Sum(VVSR.CALC_VOL)/(Select Sum(VVSR.Calc_VOL) From VVSR" &
                               " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & "" &
                               " Where VVSR.Ref_Prod=" & Prod & " And Calc_Vol>0))/(" &
                               " Count(VVSR.CALC_VOL)/(Select Count(VVSR.Calc_VOL) From VVSR" &
                               " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & "" &
                               " Where VVSR.Ref_Prod=" & Prod & " And Calc_Vol>0)) As `Mkt Eff`, " &
                               " round(Avg(VVSR.LOC_Vol),0) AS `Loc Vol`, round(Avg(VVSR.FL_VOL),0) AS `Fac Vol`, " &
                               " round(Avg(VVSR.BRD_VOL),0) AS `Brd Vol`, round(Avg(VVSR.PRICE_VOL),0) AS `Price Vol`, " &
                               " round(Avg(VVSR.OPER_VOL),0) AS `Oper Vol`, round(Avg(VVSR.CALC_VOL),0) AS `Calc Vol`," &
                               "round(Avg(VVSR.DMD_SCR),0) AS `DMD SCR`," &
                               " round(Avg(VVSR.TRAFFIC_SCR),0) AS `Traffic SCR`, round(Avg(VVSR.Fac_SCR),0) AS `Fac SCR`," &
                               " round(Avg(VVSR.BA_SCR),0) AS `BA SCR`, round(Avg(VVSR.BC_SCR)*100,0) AS `BC SCR`," &
                               " round(Avg(VVSR.PRICE_SCR),0) AS `PRICE SCR`, round(Avg(VVSR.MERCH_SCR),0) AS `Merch SCR`, " &
                                  "  round(Avg(VVSR.AREA_SCR),0) AS `Area SCR`, round(Avg(VVSR.CALC_VOL)/Avg(VVSR.OPER_Vol),2) AS `Oper Eff` " &
                               " FROM VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & " " &
                               " WHERE (VVSR.CALC_VOL>0 ) " &
                               " GROUP BY VVSR.BR_Name, VVSR.Ref_Prod " &
                               " HAVING (VVSR.Ref_Prod=" & Prod & ") " &
                               " Order by Count(VVSR.CALC_VOL) Desc ;"

                Else
                    MySql(1) = "SELECT VVSR.BR_Name AS " & dgv_Labels(0) & " , Count(VVSR.CALC_VOL) AS " & dgv_Labels(1) & ", " &
                               " Sum(VVSR.CALC_VOL) AS `Tot Vol`," &
                               " Count(VVSR.CALC_VOL)/(Select Count(VVSR.Calc_VOL) From VVSR " &
                               " Where VVSR.Ref_Prod=" & Prod & " And Calc_Vol>0)*100 As `Out Shr`, " &
                               " Sum(VVSR.CALC_VOL)/(Select Sum(VVSR.Calc_VOL) From VVSR" &
                               " Where VVSR.Ref_Prod=" & Prod & " And Calc_Vol>0)*100 As `Mkt Shr`," &
                               " (Sum(VVSR.CALC_VOL)/(Select Sum(VVSR.Calc_VOL) From VVSR" &
                               " Where VVSR.Ref_Prod=" & Prod & " And Calc_Vol>0))/(" &
                               " Count(VVSR.CALC_VOL)/(Select Count(VVSR.Calc_VOL) From VVSR" &
                               " Where VVSR.Ref_Prod=" & Prod & " And Calc_Vol>0)) As `Mkt Eff`, " &
                               " round(Avg(VVSR.LOC_Vol),0) AS `Loc Vol`, round(Avg(VVSR.FL_VOL),0) AS `Fac Vol`, " &
                               " round(Avg(VVSR.BRD_VOL),0) AS `Brd Vol`, round(Avg(VVSR.PRICE_VOL),0) AS `Price Vol`, " &
                               " round(Avg(VVSR.OPER_VOL),0) AS `Oper Vol`, round(Avg(VVSR.CALC_VOL),0) AS `Calc Vol`," &
                               "round(Avg(VVSR.DMD_SCR),0) AS `DMD SCR`," &
                               " round(Avg(VVSR.TRAFFIC_SCR),0) AS `Traffic SCR`, round(Avg(VVSR.Fac_SCR),0) AS `Fac SCR`," &
                               " round(Avg(VVSR.BA_SCR),0) AS `BA SCR`, round(Avg(VVSR.BC_SCR)*100,0) AS `BC SCR`," &
                               " round(Avg(VVSR.PRICE_SCR),0) AS `PRICE SCR`, round(Avg(VVSR.MERCH_SCR),0) AS `Merch SCR`, " &
                                " round(Avg(VVSR.AREA_SCR),0) AS `Area SCR`, round(Avg(VVSR.CALC_VOL)/Avg(VVSR.OPER_Vol),2) AS `Oper Eff` " &
                               " FROM VVSR  " &
                               " WHERE (VVSR.CALC_VOL>0 ) " &
                               " GROUP BY VVSR.BR_Name, VVSR.Ref_Prod " &
                               " HAVING (VVSR.Ref_Prod=" & Prod & ") " &
                               " Order by Count(VVSR.CALC_VOL) Desc ;"
                End If
            End If
        ElseIf Indice = 2 Then
            ' Level 2, G&D: one row per outlet and brand of products 1 and 2, restricted to one
            ' brand when MyEntidad holds a filter. Each row carries the type of operation from the
            ' LK column named by Utilities.Language and the outlet's summed calculated and
            ' location volumes.
            If Prod = 5 Then


                If myArea_ID > 0 Then
                    MySql(2) = "SELECT tab1.IDN as  " & dgv_Labels(3) & ", tab1.Nombre as Name, tab1.Brd " & dgv_Labels(0) & ", LK." & Utilities.Language & " as 'T Oper',  Avg(tab1.V1) AS `Vol Real`, Avg(tab1.V2) AS `Vol Ubic`  " &
                           " FROM (SELECT  VVSR.OUTL_ID as IDN,  (VVSR.OUTL_NAME) as Nombre, VVSR.BR_Name As Brd, Sum(VVSR.Calc_VOL) AS V1, " &
                           " Sum(VVSR.LOC_Vol) AS V2" &
                           " FROM(VVSR inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & ")" &
                           " WHERE((VVSR.Ref_Prod = 1 Or VVSR.Ref_Prod = 2) and VVSR.CALC_VOL>0)" & MyEntidad &
                           " GROUP BY BR_NAME, VVSR.OUTL_ID)  As tab1 inner join OUTL on (OUTL.OUTL_ID= tab1.IDN) left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=OUTL.TYPE_OF_OPERATION)" &
                           " Group By tab1.Brd, tab1.IDN, tab1.Nombre" &
                           " Order By tab1.IDN;"
                Else
                    MySql(2) = "SELECT tab1.IDN as  " & dgv_Labels(3) & ", tab1.Nombre as Name, tab1.Brd " & dgv_Labels(0) & ", LK." & Utilities.Language & " as 'T Oper',  Avg(tab1.V1) AS `Vol Real`, Avg(tab1.V2) AS `Vol Ubic`  " &
                           " FROM (SELECT  VVSR.OUTL_ID as IDN,  (VVSR.OUTL_NAME) as Nombre, VVSR.BR_Name As Brd, Sum(VVSR.Calc_VOL) AS V1, " &
                           " Sum(VVSR.LOC_Vol) AS V2" &
                           " FROM(VVSR)" &
                           " WHERE((VVSR.Ref_Prod = 1 Or VVSR.Ref_Prod = 2) and VVSR.CALC_VOL>0)" & MyEntidad &
                           " GROUP BY BR_NAME, VVSR.OUTL_ID)  As tab1 inner join OUTL on (OUTL.OUTL_ID= tab1.IDN) left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=OUTL.TYPE_OF_OPERATION)" &
                           " Group By tab1.Brd, tab1.IDN, tab1.Nombre" &
                           " Order By tab1.IDN;"
                End If
            Else
                ' Level 2, single product: one row per outlet of the product with its volume steps
                ' and scores, restricted by MyEntidad and ShowClosedOUTL, largest Calc_Vol first.
                If myArea_ID > 0 Then
                    MySql(2) = "SELECT  VVSR.OUTL_ID as `STORE ID`, VVSR.OUTL_NAME AS Name, VVSR.BR_NAME AS " & dgv_Labels(0) & ", " &
                                       "   LK." & Utilities.Language & " as 'T Oper',  VVSR.LOC_Vol AS `Loc Vol`, " &
                                       " VVSR.FL_VOL AS `Fac Vol`, VVSR.BRD_VOL AS `Brd Vol`, VVSR.PRICE_VOL AS `Price Vol`, VVSR.OPER_VOL as `Oper Vol`, " &
                                       " VVSR.CALC_VOL AS `Calc Vol`, " &
                                       " VVSR.DMD_SCR AS `Dmd Scr`, VVSR.TRAFFIC_SCR AS `Traffic Scr`, VVSR.Fac_SCR as `Fac Scr`, " &
                                       " VVSR.BA_SCR AS `BA Scr`, round(VVSR.BC_SCR*100,0) AS `BC Scr`, VVSR.Price_SCR as `Price SCR`, " &
                                       "VVSR.Merch_SCR as `Merch Scr`, " &
                                       " round(VVSR.Area_SCR,0) as `Area Scr`, " &
                                       " round(VVSR.Oper_SCR,0) AS `Oper SCR` " &
                                       " FROM VVSR inner join OUTL on (OUTL.OUTL_ID= VVSR.OUTL_ID) left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=OUTL.TYPE_OF_OPERATION) " &
                                        " inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & " " &
                                       " WHERE ((VVSR.Ref_Prod=" & Prod & ") " & MyEntidad & " )" & ShowClosedOUTL & " Order by VVSR.CALC_VOL Desc;"
                Else
                    MySql(2) = "SELECT  VVSR.OUTL_ID as `STORE ID`, VVSR.OUTL_NAME AS Name, VVSR.BR_NAME AS " & dgv_Labels(0) & ", " &
                                       "   LK." & Utilities.Language & " as 'T Oper',  VVSR.LOC_Vol AS `Loc Vol`, " &
                                       " VVSR.FL_VOL AS `Fac Vol`, VVSR.BRD_VOL AS `Brd Vol`, VVSR.PRICE_VOL AS `Price Vol`, VVSR.OPER_VOL as `Oper Vol`, " &
                                       " VVSR.CALC_VOL AS `Calc Vol`, " &
                                       " VVSR.DMD_SCR AS `Dmd Scr`, VVSR.TRAFFIC_SCR AS `Traffic Scr`, VVSR.Fac_SCR as `Fac Scr`, " &
                                       " VVSR.BA_SCR AS `BA Scr`, round(VVSR.BC_SCR*100,0) AS `BC Scr`, VVSR.Price_SCR as `Price SCR`, " &
                                       "VVSR.Merch_SCR as `Merch Scr`, " &
                                       " round(VVSR.Area_SCR,0) as `Area Scr`, " &
                                       " round(VVSR.Oper_SCR,0) AS `Oper SCR` " &
                                       " FROM VVSR inner join OUTL on (OUTL.OUTL_ID= VVSR.OUTL_ID) left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=OUTL.TYPE_OF_OPERATION)  " &
                                       " WHERE ((VVSR.Ref_Prod=" & Prod & ") " & MyEntidad & " )" & ShowClosedOUTL & " Order by VVSR.CALC_VOL Desc;"
                End If
            End If
        ElseIf Indice = 3 Then
            If Prod = 5 Then
                ' At level 3, MyEntidad is an outlet ID, so that outlet's coordinates are read
                ' first. Rows(0) requires the outlet to exist in OUTL; if it does not, the
                ' exception is raised outside this method's Try and reaches the caller's Catch.
                Dim dt_locates As DataTable = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL_ID=" & MyEntidad)
                Dim lat As Double = dt_locates.Rows(0)(0)
                Dim Lon As Double = dt_locates.Rows(0)(1)
                ' Lists outlets of products 1 and 2 whose GetDistance to the clicked outlet is at
                ' most My.Settings.TA_Distance, nearest first, one row per outlet with summed
                ' location volume. The clicked outlet itself is included at distance 0.
                If myArea_ID > 0 Then
                    MySql(3) = "SELECT VVSR.OUTL_ID AS `Store ID`,  VVSR.OUTL_NAME AS Name, max(VVSR.BR_NAME) AS " & dgv_Labels(0) & ", " &
                                       "  LK." & Utilities.Language & " as 'T Oper', sum(VVSR.LOC_Vol) AS `Loc Vol`, " &
                                       " VVSR.CALC_VOL AS `Calc Vol`," &
                                       "Round(GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM),2) AS Dist " &
                                       "  FROM (VVSR  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & ") left join " &
                                       "  LK on  VVSR.TYPE_OF_OPERATION= LK.BASE_CODE and LK.LK_GRP_NAME='" & TYPE_OF_OPERATION & "' " &
                                       " WHERE (VVSR.Ref_Prod=1 or VVSR.Ref_Prod=2) And GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM)<= " & My.Settings.TA_Distance &
                                       " group by VVSR.OUTL_ID , VVSR.OUTL_NAME ,  LK." & Utilities.Language & " " &
                                       " Order by GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM);"
                Else
                    MySql(3) = "SELECT VVSR.OUTL_ID AS `Store ID`,  VVSR.OUTL_NAME AS Name, max(VVSR.BR_NAME) AS " & dgv_Labels(0) & ", " &
                                       "  LK." & Utilities.Language & " as 'T Oper', sum(VVSR.LOC_Vol) AS `Loc Vol`, " &
                                       " VVSR.CALC_VOL AS `Calc Vol`," &
                                       "Round(GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM),2) AS Dist " &
                                       "  FROM (VVSR ) left join " &
                                       "  LK on  VVSR.TYPE_OF_OPERATION= LK.BASE_CODE and LK.LK_GRP_NAME='" & TYPE_OF_OPERATION & "' " &
                                       " WHERE (VVSR.Ref_Prod=1 or VVSR.Ref_Prod=2) And GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM)<= " & My.Settings.TA_Distance &
                                       " group by VVSR.OUTL_ID , VVSR.OUTL_NAME ,  LK." & Utilities.Language & " " &
                                       " Order by GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM);"
                End If
            Else
                Dim dt_locates As DataTable = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL_ID=" & MyEntidad)
                Dim lat As Double = dt_locates.Rows(0)(0)
                Dim Lon As Double = dt_locates.Rows(0)(1)
                ' Same radius search for one product, with the full volume and score columns, Oper
                ' Eff as CALC_VOL over OPER_VOL, and the ShowClosedOUTL filter.
                If myArea_ID > 0 Then
                    MySql(3) = "SELECT VVSR.OUTL_ID AS `Store ID`,  VVSR.OUTL_NAME AS Name, VVSR.BR_NAME AS " & dgv_Labels(0) & ", " &
                                       "  LK." & Utilities.Language & " as 'T Oper',  VVSR.LOC_Vol AS `Loc Vol`, " &
                                          "VVSR.FL_VOL AS `Fac Vol`, VVSR.BRD_VOL AS `Brd Vol`, VVSR.PRICE_VOL AS `Price Vol`, " &
                                          "VVSR.OPER_VOL as `Oper Vol`, " &
                                     "VVSR.CALC_VOL AS `Calc Vol`, VVSR.DMD_SCR AS `DMD SCR`, VVSR.TRAFFIC_SCR AS `Traffic SCR`, " &
                                     " VVSR.Fac_SCR as `Fac SCR`, " &
                                     "VVSR.BA_SCR  AS `BA Scr`, VVSR.BC_SCR*100 AS `BC Scr`, VVSR.Price_SCR as `Price SCR`, " &
                                     "VVSR.Merch_SCR as `Merch SCR`, round(VVSR.Area_SCR,0) as `AREA SCR`, " &
                                     "  (VVSR.CALC_VOL/VVSR.OPER_VOL) as `Oper Eff`, " &
                               " Round(GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM),2) AS Dist  " &
                                     "FROM (VVSR  inner join AREAS_OUTL on AREAS_OUTL.OUTL_ID=VVSR.OUTL_ID and AREAS_OUTL.AREA_ID=" & myArea_ID & ") left join " &
                                       "  LK on  VVSR.TYPE_OF_OPERATION= LK.BASE_CODE and LK.LK_GRP_NAME='" & TYPE_OF_OPERATION & "' " &
                                     "WHERE (VVSR.Ref_Prod=" & Prod & ") And GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM)<= " & My.Settings.TA_Distance & ShowClosedOUTL &
                                     " Order by GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM);"
                Else
                    MySql(3) = "SELECT VVSR.OUTL_ID AS `Store ID`,  VVSR.OUTL_NAME AS Name, VVSR.BR_NAME AS " & dgv_Labels(0) & ", " &
                                       "  LK." & Utilities.Language & " as 'T Oper',  VVSR.LOC_Vol AS `Loc Vol`, " &
                                          "VVSR.FL_VOL AS `Fac Vol`, VVSR.BRD_VOL AS `Brd Vol`, VVSR.PRICE_VOL AS `Price Vol`, " &
                                         "VVSR.OPER_VOL as `Oper Vol`, " &
                                     "VVSR.CALC_VOL AS `Calc Vol`, VVSR.DMD_SCR AS `DMD SCR`, VVSR.TRAFFIC_SCR AS `Traffic SCR`, " &
                                     " VVSR.Fac_SCR as `Fac SCR`, " &
                                     "VVSR.BA_SCR  AS `BA Scr`, VVSR.BC_SCR*100 AS `BC Scr`, VVSR.Price_SCR as `Price SCR`, " &
                                     "VVSR.Merch_SCR as `Merch SCR`, round(VVSR.Area_SCR,0) as `AREA SCR`, " &
                                     "  (VVSR.CALC_VOL/VVSR.OPER_VOL) as `Oper Eff`, " &
                               " Round(GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM),2) AS Dist  " &
                                     "FROM (VVSR ) left join " &
                                       "  LK on  VVSR.TYPE_OF_OPERATION= LK.BASE_CODE and LK.LK_GRP_NAME='" & TYPE_OF_OPERATION & "' " &
                                     "WHERE (VVSR.Ref_Prod=" & Prod & ") And GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM)<= " & My.Settings.TA_Distance & ShowClosedOUTL &
                                     " Order by GetDistance(" & lat & "," & Lon & ",LATY_NUM,LONX_NUM);"
                End If

            End If
        End If

        Dim DeltaDs As New DataSet
        ' A failure here is also outside the Try below and is reported by the caller.
        DeltaDs = BD.queryDataSet(MySql(Indice))
        'compute the averages for each column and add them in the last row
        If Indice = 1 Then

            ' Level-1 market row: Delta_Rw is filled column by column and added as the last table
            ' row, and each value also goes into Grid_Averages at index i - 1.
            Dim Delta_Rw = DeltaDs.Tables(0).NewRow
            ' Writing by column name puts the market label into the brand column, so dgv_Labels(0)
            ' must equal the alias the query used for that column.
            Delta_Rw(dgv_Labels(0)) = dgv_Labels(2) '"MERCADO"

            For i As Integer = 1 To 2 'add tot sites = avg 
                ' Columns 1 and 2 (outlet count and total volume) are summed over the brands with
                ' positive Tot Vol, so the market row shows totals rather than averages.
                Delta_Rw(i) = Math.Round(NZ(DeltaDs.Tables(0).Compute("SUM([" + DeltaDs.Tables(0).Columns(i).ColumnName.ToString() + "])", "[Tot Vol]>0"), 0), 0)
                Grid_Averages(i - 1) = Math.Round(NZ(DeltaDs.Tables(0).Compute("SUM([" + DeltaDs.Tables(0).Columns(i).ColumnName.ToString() + "])", "[Tot Vol]>0"), 0), 0)

            Next
            ' The whole market holds all outlets and all volume, so both shares are 100 and the
            ' efficiency is 1.
            Delta_Rw(3) = 100    'Out shr 
            Grid_Averages(2) = 100
            Delta_Rw(4) = 100    'Mkt shr
            Grid_Averages(3) = 100
            Delta_Rw(5) = 1   'Mkt Eff
            Grid_Averages(4) = 1

            If Prod <> 5 Then
                ' add tot sales for all columns beginning at column 6
                For i As Integer = 6 To DeltaDs.Tables(0).Columns.Count - 3
                    Delta_Rw(i) = 0
                    For row As Integer = 0 To DeltaDs.Tables(0).Rows.Count - 1
                        Delta_Rw(i) = Delta_Rw(i) + (DeltaDs.Tables(0).Rows(row)(i) * DeltaDs.Tables(0).Rows(row)(1)) 'tot_vol *Number of Outles= total sales
                    Next
                    ' A market row with an outlet count of 0 gets 0 instead of a division by zero.
                    If Delta_Rw(1) = 0 Then
                        Delta_Rw(i) = 0
                    Else
                        Delta_Rw(i) = Math.Round(Delta_Rw(i) / Delta_Rw(1), 0)
                    End If
                    Grid_Averages(i - 1) = Delta_Rw(i)
                Next
                ' The last two columns, Area SCR and Oper Eff, get the fixed market values 100 and
                ' 1.
                Delta_Rw(DeltaDs.Tables(0).Columns.Count - 2) = 100
                Grid_Averages(DeltaDs.Tables(0).Columns.Count - 2 - 1) = 100
                Delta_Rw(DeltaDs.Tables(0).Columns.Count - 1) = 1.0
                Grid_Averages(DeltaDs.Tables(0).Columns.Count - 1 - 1) = 1
            ElseIf Prod = 5 Then
                ' For G&D only Vol Real and Vol Ubic (columns 6 and 7) follow Mkt Eff, and they
                ' get the same outlet-weighted average.
                For i As Integer = 6 To 7
                    Delta_Rw(i) = 0
                    For row As Integer = 0 To DeltaDs.Tables(0).Rows.Count - 1
                        Delta_Rw(i) = Delta_Rw(i) + (DeltaDs.Tables(0).Rows(row)(i) * DeltaDs.Tables(0).Rows(row)(1)) 'tot_vol *Number of Outles= total sales
                    Next
                    If Delta_Rw(1) = 0 Then
                        Delta_Rw(i) = 0
                    Else
                        Delta_Rw(i) = Math.Round(Delta_Rw(i) / Delta_Rw(1), 0)
                    End If
                    Grid_Averages(i - 1) = Delta_Rw(i)
                Next
            End If
            ' The market row is added last, so until a header click sorts the grid it is the last
            ' row, which the coloring below relies on.
            DeltaDs.Tables(0).Rows.Add(Delta_Rw)
        ElseIf Indice = 2 Or Indice = 3 Then
            Dim dt_temp As New DataTable
            ' Levels 2 and 3: the market row holds plain averages of the outlet rows from column 4
            ' (the first column after ID, name, brand and type) onward, and Grid_Averages gets
            ' column i at index i - 4.
            Dim Delta_Rw = DeltaDs.Tables(0).NewRow
            Delta_Rw(dgv_Labels(0)) = dgv_Labels(2) '"MERCADO"
            ' An empty filter makes Compute use all rows. The G&D level-2 grid has no Calc Vol
            ' column, so every row counts there.
            Dim avgFilter As String = If(DeltaDs.Tables(0).Columns.Contains("Calc Vol"), "[Calc Vol]>0", "")
            ' For single products the loop stops before the last two columns, which the block
            ' below fills; for G&D it runs through the last column.
            For i As Integer = 4 To DeltaDs.Tables(0).Columns.Count - If(Prod = 5, 1, 3)
                ' Where Calc Vol is present, averages take only outlets with it above zero, so
                ' closed outlets shown through ShowClosedOUTL do not pull the market row down.
                Delta_Rw(i) = Math.Round(NZ(DeltaDs.Tables(0).Compute("AVG([" + DeltaDs.Tables(0).Columns(i).ColumnName.ToString() + "])", avgFilter), 0), 0)
                Grid_Averages(i - 4) = Math.Round(NZ(DeltaDs.Tables(0).Compute("AVG([" + DeltaDs.Tables(0).Columns(i).ColumnName.ToString() + "])", avgFilter), 0), 0)

            Next
            ' Outside G&D, the last two columns take fixed market values instead of averages. Oper Eff, when
            ' present, is then set to 1 below because it is a ratio.
            If Prod <> 5 Then
                Delta_Rw(DeltaDs.Tables(0).Columns.Count - 2) = 100
                Grid_Averages(DeltaDs.Tables(0).Columns.Count - 2 - 4) = 100
                Delta_Rw(DeltaDs.Tables(0).Columns.Count - 1) = 100
                Grid_Averages(DeltaDs.Tables(0).Columns.Count - 1 - 4) = 100
            End If
            For i As Integer = 4 To DeltaDs.Tables(0).Columns.Count - 1
                If DeltaDs.Tables(0).Columns(i).ColumnName = "Oper Eff" Then
                    Delta_Rw(i) = 1
                    Exit For
                End If
            Next
            ' Added last, like the level-1 market row.
            DeltaDs.Tables(0).Rows.Add(Delta_Rw)
        End If
        Try
            If Prod = 5 Then
                DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            Else
                DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End If
            With DataGridView1
                ' Clearing the columns first drops everything from the previous binding, including
                ' any image column added by logo, before the new table is bound.
                .Columns.Clear()
                .DataSource = DeltaDs.Tables(0)
                ' With the new-row placeholder turned off, Rows.Count - 1 is the market row. The
                ' loops below exclude it by stopping at Rows.Count - 2 and read it as the
                ' comparison value.
                .AllowUserToAddRows = False
                .RowHeadersVisible = False
                'left align text
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                'make all numbers center     ,, change header alignment to center of the text
                For i As Integer = 1 To .ColumnCount - 1
                    ' Every column from index 1 starts at width 41 and is then resized by name
                    ' below.
                    .Columns(i).Width = 41
                    If .Columns(i).Name = "Dist" Or .Columns(i).Name = "Oper Eff" Or .Columns(i).Name = "Eft Oper" Then
                        .Columns(i).DefaultCellStyle.Format = "0.##"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ElseIf .Columns(i).Name = "Nombre" Or .Columns(i).Name = "Name" Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(i).Width = 135
                    ElseIf .Columns(i).Name.ToUpper = "VOL TOT" Or .Columns(i).Name.ToUpper = "TOT VOL" Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(i).Width = 60
                    ElseIf .Columns(i).Name = "EDS" Or .Columns(i).Name = "Store" Or .Columns(i).Name = "Store ID" Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(i).Width = 80
                    ElseIf .Columns(i).Name = "MARCA" Or .Columns(i).Name = "Brand" Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
                        .Columns(i).Width = 135
                    ElseIf .Columns(i).Name = "Mkt Shr" Or .Columns(i).Name = "Out Shr" Then
                        .Columns(i).DefaultCellStyle.Format = "f2"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ElseIf .Columns(i).Name = "Mkt Eff" Or .Columns(i).Name = "Eft Mcdo" Then
                        .Columns(i).DefaultCellStyle.Format = "0.00"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ' Mkt Eff below 1 means the brand has a smaller share of volume than of
                        ' outlets and is shown red; above 1 it is blue.
                        For j As Integer = 0 To DataGridView1.Rows.Count - 2
                            If NZ(.Item(i, j).Value, 0) < 1 Then
                                .Item(i, j).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(i, j).Value, 0) > 1 Then
                                .Item(i, j).Style.ForeColor = Color.Blue
                            Else
                                .Item(i, j).Style.ForeColor = Color.Black
                            End If
                        Next
                    ' AREA SCR has a market value of 100, so values under 95 are red, values over
                    ' 105 are blue, and the band in between is black.
                    ElseIf .Columns(i).Name = "AREA SCR" Or .Columns(i).Name = "Var Area" Then
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(i).Width = 39
                        For j As Integer = 0 To DataGridView1.Rows.Count - 2
                            If NZ(.Item(i, j).Value, 0) < 95 Then
                                .Item(i, j).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(i, j).Value, 0) > 105 Then
                                .Item(i, j).Style.ForeColor = Color.Blue
                            Else
                                .Item(i, j).Style.ForeColor = Color.Black
                            End If
                        Next
                    ElseIf .Columns(i).Name = "Vol Ubic" Then
                        .Columns(i).DefaultCellStyle.Format = "N0"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        For j As Integer = 0 To DataGridView1.Rows.Count - 2
                            ' Compared with the market row's value in the same column; for
                            ' example, 800 against a market value of 650 turns blue.
                            If NZ(.Item(i, j).Value, 0) < NZ(.Item(i, DataGridView1.Rows.Count - 1).Value, 0) Then
                                .Item(i, j).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(i, j).Value, 0) > NZ(.Item(i, DataGridView1.Rows.Count - 1).Value, 0) Then
                                .Item(i, j).Style.ForeColor = Color.Blue
                            Else
                                .Item(i, j).Style.ForeColor = Color.Black
                            End If
                        Next
                    ElseIf .Columns(i).Name = "Vol Real" Then
                        .Columns(i).DefaultCellStyle.Format = "N0"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        For j As Integer = 0 To DataGridView1.Rows.Count - 2
                            If NZ(.Item(i, j).Value, 0) < NZ(.Item(i, DataGridView1.Rows.Count - 1).Value, 0) Then
                                .Item(i, j).Style.ForeColor = Color.Red
                            ElseIf NZ(.Item(i, j).Value, 0) > NZ(.Item(i, DataGridView1.Rows.Count - 1).Value, 0) Then
                                .Item(i, j).Style.ForeColor = Color.Blue
                            Else
                                .Item(i, j).Style.ForeColor = Color.Black
                            End If
                        Next
                    Else
                        .Columns(i).DefaultCellStyle.Format = "N0"
                        .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If
                Next

                ' G&D grids get no coloring beyond the name-based rules above.
                If Prod = 5 Then
                Else
                    If Indice = 2 Or Indice = 3 Then
                        ' In outlet grids, columns 5 to 9 (Fac Vol to Calc Vol) are compared with
                        ' the column to their left, so a step that lowers the volume is red: Brd
                        ' Vol 900 after Fac Vol 1000 is red.
                        For col = 5 To 9
                            For i = 0 To .RowCount - 2
                                If NZ(.Item(col, i).Value, 0) < NZ(.Item(col - 1, i).Value, 0) Then
                                    .Item(col, i).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(col, i).Value, 0) > NZ(.Item(col - 1, i).Value, 0) Then
                                    .Item(col, i).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col, i).Style.ForeColor = Color.Black
                                End If
                            Next
                        Next
                        ' Columns 10 to 18, the scores, are compared with the market row's
                        ' averages.
                        For col = 10 To 18
                            For i = 0 To DataGridView1.Rows.Count - 2
                                If NZ(.Item(1, i).Value, "0") <> dgv_Labels(2) Or NZ(.Item(3, i).Value, "0") <> dgv_Labels(2) Then
                                    If (NZ(.Item(col, i).Value, 0) < NZ(.Item(col, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                        .Item(col, i).Style.ForeColor = Color.Red
                                    ElseIf (NZ(.Item(col, i).Value, 0) > NZ(.Item(col, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                        .Item(col, i).Style.ForeColor = Color.Blue
                                    Else
                                        .Item(col, i).Style.ForeColor = Color.Black
                                    End If
                                End If
                            Next
                        Next
                        ' Header colors pair each volume column with the score columns that share
                        ' its color; for example, Fac Vol (5) and Fac Scr (12) are both yellow.
                        DataGridView1.Columns(4).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        DataGridView1.Columns(5).HeaderCell.Style.BackColor = Color.Yellow
                        DataGridView1.Columns(6).HeaderCell.Style.BackColor = Color.Tomato
                        DataGridView1.Columns(7).HeaderCell.Style.BackColor = Color.Orange
                        DataGridView1.Columns(8).HeaderCell.Style.BackColor = Color.SteelBlue
                        DataGridView1.Columns(9).HeaderCell.Style.BackColor = Color.Black
                        DataGridView1.Columns(9).HeaderCell.Style.ForeColor = Color.White
                        DataGridView1.Columns(10).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        DataGridView1.Columns(11).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        DataGridView1.Columns(12).HeaderCell.Style.BackColor = Color.Yellow
                        DataGridView1.Columns(13).HeaderCell.Style.BackColor = Color.Tomato
                        DataGridView1.Columns(14).HeaderCell.Style.BackColor = Color.Tomato
                        DataGridView1.Columns(15).HeaderCell.Style.BackColor = Color.Orange
                        DataGridView1.Columns(16).HeaderCell.Style.BackColor = Color.SteelBlue
                        DataGridView1.Columns(17).HeaderCell.Style.BackColor = Color.SteelBlue
                        DataGridView1.Columns(18).HeaderCell.Style.BackColor = Color.Black
                        DataGridView1.Columns(18).HeaderCell.Style.ForeColor = Color.White
                    Else
                        ' Product grid: Loc Vol (column 6) is compared with the market row. This
                        ' loop runs over every row so it can also paint the market row blue and
                        ' bold.
                        Dim col As Integer = 6
                        For i = 0 To DataGridView1.Rows.Count - 1
                            If (NZ(.Item(col, i).Value, 0) < NZ(.Item(col, DataGridView1.Rows.Count - 1).Value, 0)) And (NZ(.Item(0, i).Value, 0) <> dgv_Labels(2)) Then
                                .Item(col, i).Style.ForeColor = Color.Red
                            ElseIf (NZ(.Item(col, i).Value, 0) > NZ(.Item(col, DataGridView1.Rows.Count - 1).Value, 0)) And (NZ(.Item(0, i).Value, 0) <> dgv_Labels(2)) Then
                                .Item(col, i).Style.ForeColor = Color.Blue
                            Else
                                .Item(col, i).Style.ForeColor = Color.Black
                            End If
                            If NZ(.Item(0, i).Value, 0) = dgv_Labels(2) Then
                                .Rows(i).DefaultCellStyle.BackColor = Color.CornflowerBlue
                                .Rows(i).DefaultCellStyle.Font = New System.Drawing.Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point)
                            End If
                        Next
                        ' Columns 7 to 11 (Fac Vol to Calc Vol) are compared with their left
                        ' neighbour, as in the outlet grid.
                        For col = 7 To 11
                            For i = 0 To .RowCount - 2
                                If (NZ(.Item(col, i).Value, 0) < NZ(.Item(col - 1, i).Value, 0)) Then
                                    .Item(col, i).Style.ForeColor = Color.Red
                                ElseIf (NZ(.Item(col, i).Value, 0) > NZ(.Item(col - 1, i).Value, 0)) Then
                                    .Item(col, i).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col, i).Style.ForeColor = Color.Black
                                End If
                            Next
                        Next
                        ' Columns 12 to 20, the scores and Oper Eff, are compared with the market
                        ' row.
                        For col = 12 To 20
                            For i = 0 To DataGridView1.Rows.Count - 2
                                If (NZ(.Item(col, i).Value, 0) < NZ(.Item(col, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                    .Item(col, i).Style.ForeColor = Color.Red
                                ElseIf (NZ(.Item(col, i).Value, 0) > NZ(.Item(col, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                    .Item(col, i).Style.ForeColor = Color.Blue
                                Else
                                    .Item(col, i).Style.ForeColor = Color.Black
                                End If
                            Next
                        Next
                        ' Same color pairing as in the outlet grid, shifted two columns to the
                        ' right because Loc Vol is column 6 here.
                        DataGridView1.Columns(6).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        DataGridView1.Columns(7).HeaderCell.Style.BackColor = Color.Yellow
                        DataGridView1.Columns(8).HeaderCell.Style.BackColor = Color.Tomato
                        DataGridView1.Columns(9).HeaderCell.Style.BackColor = Color.Orange
                        DataGridView1.Columns(10).HeaderCell.Style.BackColor = Color.SteelBlue
                        DataGridView1.Columns(11).HeaderCell.Style.BackColor = Color.Black
                        DataGridView1.Columns(11).HeaderCell.Style.ForeColor = Color.White
                        DataGridView1.Columns(12).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        DataGridView1.Columns(13).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                        DataGridView1.Columns(14).HeaderCell.Style.BackColor = Color.Yellow
                        DataGridView1.Columns(15).HeaderCell.Style.BackColor = Color.Tomato
                        DataGridView1.Columns(16).HeaderCell.Style.BackColor = Color.Tomato
                        DataGridView1.Columns(17).HeaderCell.Style.BackColor = Color.Orange
                        DataGridView1.Columns(18).HeaderCell.Style.BackColor = Color.SteelBlue
                        DataGridView1.Columns(19).HeaderCell.Style.BackColor = Color.SteelBlue
                        DataGridView1.Columns(20).HeaderCell.Style.BackColor = Color.Black
                        DataGridView1.Columns(20).HeaderCell.Style.ForeColor = Color.White
                    End If
                End If
                If Prod = 5 Then
                    For i As Integer = 2 To DataGridView1.Columns.Count - 1
                        ' Widens every column from index 2 by 40%: 41 becomes 57 after the
                        ' fractional result 57.4 is converted back to an Integer width.
                        DataGridView1.Columns(i).Width += DataGridView1.Columns(i).Width * 0.4
                    Next
                End If

                ' Both scroll bars are allowed after each fill;
                ' VerticalSplitContainer_SplitterMoved can later narrow this to vertical only.
                .ScrollBars = ScrollBars.Both
                'translate columns names here
                For i = 0 To .ColumnCount - 1
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                .ClearSelection()
                .CurrentCell = Nothing
                .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 11, FontStyle.Regular, GraphicsUnit.Point)
                .RowTemplate.Height = 30
            End With
        Catch u As Exception
            ' Failures while binding or coloring are shown together with the exception source;
            ' failures in the query itself propagate to the caller instead.
            MsgBox(u.Message & "/ " & u.Source)
        End Try
    End Sub


    Private Sub MapaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MapaToolStripMenuItem.Click
        Dim dt_data As New DataTable
        Dim dr_data As DataRow
        Dim sqlstatement As String
        ' estacion holds the outlet last right-clicked, so this reads that outlet's longitude and
        ' latitude.
        sqlstatement = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & estacion.ToString & ";"
        dt_data = BD.queryDataTable(sqlstatement)
        If dt_data.Rows.Count > 0 Then
            dr_data = dt_data.Rows(0)
            Try
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    Private Sub DatosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatosToolStripMenuItem.Click
        MsgBox("No RO form for current study:" & Country_name)
    End Sub
    Private Sub VerticalSplitContainer_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles VerticalSplitContainer.SplitterMoved
        ' With more than 25 rows, moving the splitter leaves the grid with only a vertical scroll
        ' bar, replacing the Both setting from Populate_Grid.
        If DataGridView1.RowCount > 25 Then
            DataGridView1.ScrollBars = ScrollBars.Vertical
        End If
    End Sub
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Turning on checkboxes starts outlet selection for the tactics menu, and the selection
        ' menu item is visible only while checkboxes are on.
        TreeView1.CheckBoxes = True
        DisplaySelectionToolStripMenuItem.Visible = True
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        TreeView1.CheckBoxes = False
        DisplaySelectionToolStripMenuItem.Visible = False
    End Sub
    ''' <summary>
    ''' Sets the check state on n and every descendant. Each assignment raises AfterCheck, which
    ''' flagCheckNode turns into a no-op while the outer handler is running.
    ''' </summary>
    Private Sub NodosCheckRecursive1(ByVal n As TreeNode,
                                ByVal check As Boolean)
        n.Checked = check
        For Each cn As TreeNode In n.Nodes
            'otra recursividad
            NodosCheckRecursive1(cn, check)
        Next
    End Sub
    'checks the outlet nodes (level 3) under n whose type of operation is listed in tbTypeOper
    Private Sub NodosCheckRecursiveForTypeOper(ByVal n As TreeNode,
                               ByVal check As Boolean, tbTypeOper As DataTable)
        ' Only outlets (level 3) are changed; the nodes above them keep their state while the
        ' recursion still visits their children.
        If n.Level = 3 Then
            For i = 0 To tbTypeOper.Rows.Count - 1
                'outlet level for the selected operators for the outlet 
                If CStr(n.Tag).Split("/"c)(1) = tbTypeOper.Rows(i).Item(0).ToString Then
                    n.Checked = check
                End If
            Next

        End If
        For Each cn As TreeNode In n.Nodes
            'otra recursividad
            NodosCheckRecursiveForTypeOper(cn, check, tbTypeOper)
        Next
    End Sub
    ''' <summary>
    ''' Every check change first rebuilds the list of checked outlets. With none checked, the node
    ''' and all its descendants follow its new state. Otherwise the distinct types of operation of
    ''' the checked outlets are read, and checking a higher node checks only the descendant outlets
    ''' of those types; unchecking a node clears all of its descendants.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterCheck
        If flagCheckNode = False Then
            flagCheckNode = True
            gTreeCheckNodeWhere = " ("
            For Each n As TreeNode In TreeView1.Nodes
                GetSelectedNodes(n.Nodes)
            Next
            Dim dt_Type_Oper As DataTable = Nothing
            ' " (" unchanged means GetSelectedNodes found no checked outlet.
            If gTreeCheckNodeWhere = " (" Then
                If e.Node.Level <> 4 Then
                    NodosCheckRecursive1(e.Node, e.Node.Checked)
                End If
            Else
                ' Drops the trailing "Or" and closes the list: " ( OUTL.OUTL_ID = 5 Or
                ' OUTL.OUTL_ID = 7 Or" becomes " ( OUTL.OUTL_ID = 5 Or OUTL.OUTL_ID = 7 )".
                gTreeCheckNodeWhere = gTreeCheckNodeWhere.Substring(0, gTreeCheckNodeWhere.Length - 2)
                gTreeCheckNodeWhere = gTreeCheckNodeWhere & ")"
                ' The clause is applied to VVSR_TAC here, so the OUTL. prefix is removed.
                gTreeCheckNodeWhere = gTreeCheckNodeWhere.Replace("OUTL.", "")
                dt_Type_Oper = BD.QueryView("select distinct type_of_operation from VVSR_TAC Where TACTIC_ID=0 and " & gTreeCheckNodeWhere)
                If e.Node.Level <> 4 Then
                    If e.Node.Checked = True Then
                        NodosCheckRecursiveForTypeOper(e.Node, e.Node.Checked, dt_Type_Oper)
                    Else
                        NodosCheckRecursive1(e.Node, e.Node.Checked)
                    End If
                End If
            End If
            If dt_Type_Oper IsNot Nothing Then
            End If
            ' Cleared only after all nested Checked changes have run, so those changes were
            ' ignored by the guard.
            flagCheckNode = False
        End If
    End Sub


    ''' <summary>
    ''' Appends " OUTL.OUTL_ID = id Or" to the shared gTreeCheckNodeWhere for every checked outlet
    ''' node at any depth. Callers start the string at " (" and trim the final "Or".
    ''' </summary>
    Private Sub GetSelectedNodes(nodes As TreeNodeCollection)
        For Each n As TreeNode In nodes
            If n.Checked And n.Level = 3 Then
                gTreeCheckNodeWhere = gTreeCheckNodeWhere & " OUTL.OUTL_ID = " & GetOUTL_IDfromTAg(n.Tag) & " Or"
            End If
            GetSelectedNodes(n.Nodes)
        Next
    End Sub
    Private Sub GetSelectedNodesCircle(nodes As TreeNodeCollection) 'Not used yet
    End Sub
    ''' <summary>
    ''' Builds the same outlet clause as AfterCheck but keeps the OUTL. prefix and passes it to
    ''' frmAutoTactics2.Ini_. The shared string is cleared only after Ini_ has received it, and then
    ''' the form is shown.
    ''' </summary>
    Private Sub AutomaticTacticsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutomaticTacticsToolStripMenuItem.Click
        'Call populate tactics form 
        gTreeCheckNodeWhere = " ("
        For Each n As TreeNode In TreeView1.Nodes
            GetSelectedNodes(n.Nodes)
        Next
        If gTreeCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
        Else
            gTreeCheckNodeWhere = gTreeCheckNodeWhere.Substring(0, gTreeCheckNodeWhere.Length - 2)
            gTreeCheckNodeWhere = gTreeCheckNodeWhere & ")"
            Dim myAuto As New frmAutoTactics2
            myAuto.Ini_(gTreeCheckNodeWhere)
            gTreeCheckNodeWhere = ""
            myAuto.Show()
        End If
    End Sub
    Private Sub ShowToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub HideToolStripMenuItem_Click(sender As Object, e As EventArgs)
        TreeView1.Visible = False
        TreeView1.Width = 0
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles tsbCollapse.Click
        ' A Tag of 1 means the tree panel is shown: a click hides it and switches the image to
        ' restore, and the next click shows it again and sets the Tag back to 1.
        If tsbCollapse.Tag = 1 Then
            VerticalSplitContainer.Panel1Collapsed = True
            tsbCollapse.Image = My.Resources.restore
            tsbCollapse.Tag = 0
        Else
            VerticalSplitContainer.Panel1Collapsed = False
            tsbCollapse.Image = My.Resources.collapse
            tsbCollapse.Tag = 1
        End If
    End Sub
    Private Sub btn_Copy_Click(sender As Object, e As EventArgs) Handles btn_Copy.Click
        ' Captures first, so formImage holds the current window when it is placed on the
        ' clipboard.
        Me.GetFormImage()
        Clipboard.SetDataObject(Me.formImage)
    End Sub
    ''' <summary>
    ''' Captures the window, including its frame, into a bitmap the size of the form. w is the total
    ''' width of both side borders and h is the title bar plus borders, so x is one side border and
    ''' y is the title bar plus top border. A 816x639 form with an 800x600 client area gives x = 8
    ''' and y = 31. SRCCOPY copies pixels unchanged.
    ''' </summary>
    Private Sub GetFormImage()
        Dim g As Graphics = Me.CreateGraphics
        Dim bmp As New Bitmap(Size.Width, Size.Height, g)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        Dim hdc As IntPtr = g.GetHdc
        Dim hdc_2 As IntPtr = gr.GetHdc
        Dim w As Integer = Me.Width - Me.ClientRectangle.Width
        Dim h As Integer = Me.Height - Me.ClientRectangle.Height
        Dim x As Integer = w \ 2
        Dim y As Integer = h - x
        BitBlt(hdc_2, 0, 0, Me.ClientRectangle.Width + w, Me.ClientRectangle.Height + h, hdc, -x, -y, &HCC0020)
        ' Each GetHdc is paired with ReleaseHdc before the Graphics objects are disposed.
        g.ReleaseHdc(hdc)
        gr.ReleaseHdc(hdc_2)
        gr.Dispose()
        g.Dispose()
        ' The previous bitmap is disposed before being replaced, so its GDI resources are freed.
        If Me.formImage IsNot Nothing Then Me.formImage.Dispose()
        Me.formImage = bmp
    End Sub
    ''' <summary>
    ''' Copies the client area, starting 55 pixels below its top, into a bitmap 18 pixels narrower
    ''' and 100 pixels shorter than the form, drawing it 5 pixels to the left.
    ''' </summary>
    Private Sub GetFormImageNoTitle()
        Dim g As Graphics = Me.CreateGraphics
        Dim bmp As New Bitmap(Size.Width - 18, Size.Height - 100, g)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        Dim hdc As IntPtr = g.GetHdc
        Dim hdc_2 As IntPtr = gr.GetHdc
        Dim w As Integer = Me.Width - Me.ClientRectangle.Width
        Dim h As Integer = Me.Height - Me.ClientRectangle.Height
        Dim x As Integer = w \ 2
        Dim y As Integer = h - x
        BitBlt(hdc_2, -5, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height, hdc, 0, 55, &HCC0020)
        g.ReleaseHdc(hdc)
        gr.ReleaseHdc(hdc_2)
        formImage = bmp
    End Sub
    ''' <summary>
    ''' Returns the part of an "id/type" Tag before the first slash as an Integer; "1234/2" gives
    ''' 1234.
    ''' </summary>
    Public Function GetOUTL_IDfromTAg(ByVal tag As String) As Integer
        Dim varArray() As String = tag.Split("/")
        Return varArray(0)
    End Function
    ''' <summary>
    ''' Returns the part of an "id/type" Tag after the first slash; "1234/2" gives 2.
    ''' </summary>
    Public Function GetTypeOperationfromTAg(ByVal tag As String) As Integer
        Dim varArray() As String = tag.Split("/")
        Return varArray(1)
    End Function

    ''' <summary>
    ''' The dialog opens with the grid's current font. On OK the cells use the chosen font and the
    ''' headers use a bold version of it, because the second header assignment replaces the first.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        FontDialog1.Font = DataGridView1.DefaultCellStyle.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            DataGridView1.DefaultCellStyle.Font = FontDialog1.Font
            DataGridView1.ColumnHeadersDefaultCellStyle.Font = FontDialog1.Font
            DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font(FontDialog1.Font, System.Drawing.FontStyle.Bold)
        End If

    End Sub
End Class
