' Shows one tactic as a tree of modeled products, brands and outlets, and fills a grid with
' figures for whichever node is left-clicked. TreeView_Load queries every outlet row of the tactic
' once into rsTree and hangs each outlet leaf, keyed by OUTL_ID with a Tag of
' "OUTL_ID/TYPE_OF_OPERATION", under a MARKET node and under its brand node; under the LAGAS and
' NAGAS models a G&D branch merges Ref_Prod 1 and 2. TreeView1_NodeMouseClick maps the clicked
' node to a product, with 5 standing for G&D, and calls Populate_Grid for level 1 (brand totals),
' level 2 (outlets of a brand or market) or level 3 (outlets near one outlet). Populate_Grid
' appends a summary row and leaves Grid_Averages, Indice_Global and dgv_Labels set for the
' header-click recolouring, while a right-click on a leaf sets estacion for the map and data menu
' items. Ini_ must run before the form loads, because loading reads tactic_id and tactic_name.
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports System.IO

Public Class TreeViewCSTtactic
    ''' <summary>
    ''' Tactic whose rows every query here filters on through TACTIC_ID; it stays 0 until Ini_ sets
    ''' it.
    ''' </summary>
    Private tactic_id As Integer
    ''' <summary>
    ''' Text of the root node and the start of every window caption built here.
    ''' </summary>
    Private tactic_name As String = ""
    ''' <summary>
    ''' Stays Nothing until INI runs; the map item assigns its Position inside a Try, so a click
    ''' before INI that finds a matching row ends in a message box rather than an unhandled
    ''' exception.
    ''' </summary>
    Private _myBCGmap As GMapControl
    Private _mymainForm As DORVANEX_MAINFORM_2020
    ''' <summary>
    ''' Last capture made by GetFormImage or GetFormImageNoTitle; btn_Copy_Click puts it on the
    ''' clipboard, and GetFormImage disposes the old one before making a new one.
    ''' </summary>
    Private formImage As Bitmap
    ''' <summary>
    ''' Outlet number taken from the text of the last right-clicked leaf; the Map and Datos menu
    ''' items read it, and it stays 0 until a leaf has been right-clicked.
    ''' </summary>
    Dim estacion As Double

    Dim cSCBMenu As New ContextMenu
    ''' <summary>
    ''' Padding placed before the tactic name in every caption this form sets.
    ''' </summary>
    Dim Leading_Spaces As String = "              "

    Dim Operation_Type() As String = {"N/A", "POT", "POD", "AFIL", "OTRO", "CER.", "E.C."}
    ''' <summary>
    ''' Holds 25 summary values (indices 0 to 24) written by Populate_Grid and read back by the
    ''' header-click handler. Level-1 grids store column c at slot c - 1 and level-2/3 grids at slot
    ''' c - 4, so column 10 of an outlet grid is compared with slot 6.
    ''' </summary>
    Dim Grid_Averages(24) As Double
    ''' <summary>
    ''' Level of the grid last built by Populate_Grid; the header-click handler picks its colouring
    ''' rules from it.
    ''' </summary>
    Dim Indice_Global As Integer
    ''' <summary>
    ''' Replaced by Populate_Grid with nine language-specific entries: 0 is the brand column alias,
    ''' 1 the outlet-count alias, 2 the label written into the summary row's brand cell ("Mercado"
    ''' or "Market"), 3 the outlet-id alias. Code that searches for the summary row compares against
    ''' entry 2, which is empty until the first grid has been built.
    ''' </summary>
    Dim dgv_Labels() As String = {"", "", "", "", "", "", "", ""}
    ''' <summary>
    ''' Abort delegate in the form Image.GetThumbnailImage takes, bound to MycallBack.
    ''' </summary>
    Dim CallBack As Image.GetThumbnailImageAbort = New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    ''' <summary>
    ''' Group name matched against LK.LK_GRP_NAME in the operation-type joins of the tree and grid
    ''' queries; TreeView_Load sets it, and it stays empty when Model matches none of the listed
    ''' values.
    ''' </summary>
    Dim TYPE_OF_OPERATION As String = ""
    ''' <summary>
    ''' Stores the tactic id and name; call it before the form is shown, since TreeView_Load uses
    ''' both for the caption, the root node and the TACTIC_ID filters.
    ''' </summary>
    Public Sub Ini_(ByVal id As Integer, ByVal name As String)
        tactic_id = id
        tactic_name = name
    End Sub
    ''' <summary>
    ''' winny is converted to DORVANEX_MAINFORM_2020 on assignment, and any other form type throws.
    ''' The map is needed by the Map menu item.
    ''' </summary>
    Public Sub INI(mymap As GMapControl, winny As Form)
        _myBCGmap = mymap
        _mymainForm = winny
    End Sub

    ''' <summary>
    ''' Returning False tells GetThumbnailImage never to abort.
    ''' </summary>
    Public Function MycallBack() As Boolean
        Return False
    End Function

    'Función que Crea la ventana a partir de la Vista que contiene la información que debe ser tratada
    Private Sub TreeView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Determina la Vista que se va a utilizar para su construcción
        If (Model = "JPCST") Then
            ' Each listed model sets the same group name; any other Model leaves it as "", so the
            ' LK join condition then compares LK_GRP_NAME with an empty string.
            TYPE_OF_OPERATION = "TYPE_OF_OPERATION"
        ElseIf (Model = "CLSUPER") Then
            TYPE_OF_OPERATION = "TYPE_OF_OPERATION"
        ElseIf (Model = "HOCST") Then
            TYPE_OF_OPERATION = "TYPE_OF_OPERATION"
        ElseIf (Model = "LAGAS" Or Model = "NAGAS") Then
            TYPE_OF_OPERATION = "TYPE_OF_OPERATION"
        End If

        'Determina si se van a incluir los outlets en la tactica con ventas 
        Dim sql_FilterVolume As String = ""
        ' With ShowClosedOUTL on, outlets whose CALC_AFT_CIERRE is zero or lower also enter the
        ' tree; otherwise the extra condition keeps only positive values. Populate_Grid builds the
        ' same filter for its single-product outlet queries.
        If My.Settings.ShowClosedOUTL Then
            sql_FilterVolume = ""
        Else
            sql_FilterVolume = "  And (CALC_AFT_CIERRE>0)"
        End If

        Dim primer_nivel, Brand, DorPnode, filaTree As TreeNode
        Dim sql, tsNAME As String
        Dim tbPotDod As New DataTable
        Dim fila As DataRow
        Dim rsTree As New DataTable
        Dim tb_Indice2 As DataTable
        Dim Texto As String = ""
        Dim DorP() As DataRow
        Dim EDS As DataRow

        Text = Leading_Spaces + tactic_name

        ' The ImageKey and SelectedImageKey strings assigned below are looked up in this list, so
        ' logos must be loaded into photoList under the same names.
        TreeView1.ImageList = photoList

        ' Clearing first lets a second load rebuild the tree instead of appending a copy.
        TreeView1.Nodes.Clear()
        Try
            'Produce el texto para el primer nivel
            primer_nivel = TreeView1.Nodes.Add(tactic_name)
            primer_nivel.SelectedImageKey = "DORVANEX1.BMP"
            primer_nivel.ImageKey = "DORVANEX1.BMP"
            primer_nivel.TreeView.ShowPlusMinus = True

            'Determina los productos que se van a tener en cuenta en la tactica
            sql = "SELECT  OUTL_ID,concat(OUTL_NAME,' ',IFNULL(LK." & Language & ",'')) as OUTL_NAME, Br_name,Ref_Prod,type_of_Operation as type_of_Operation From VVSR_TAC left join LK on (LK.LK_GRP_NAME ='" + TYPE_OF_OPERATION + "' and LK.BASE_CODE=type_of_Operation) Where TACTIC_ID=" + CStr(tactic_id) + sql_FilterVolume

            ' MySQL CONCAT returns NULL when any argument is NULL, so a missing LK description is
            ' replaced by an empty string to keep OUTL_NAME.
            rsTree.Rows.Clear()
            ' Every outlet row of the tactic is fetched once; the product and brand branches below
            ' only filter rsTree in memory with DataTable.Select.
            rsTree = BD.queryDataTable(sql) ' se traen todos los puntos asociados a los productos'

            Dim TBBrands As New DataTable
            ' One product node is added under the root for each row returned here.
            TBBrands = BD.queryDataTable("Select PROD_DESC_TXT, Ref_Prod From PRODS Where modeled=1")
            If TBBrands.Rows.Count > 0 Then
                For index = 0 To TBBrands.Rows.Count - 1
                    tbPotDod.Rows.Clear()
                    sql = "Select Brand.BR_NAME FROM Brand WHERE (((Brand.Ref_Prod)=" & TBBrands.Rows(index)("Ref_Prod") & ")) ORDER BY Brand.N_Sites DESC;"
                    tbPotDod = BD.queryDataTable(sql)
                    ' The description is both key and text of the product node; the click handler
                    ' matches level 1 on Node.Text and levels 2 and 3 on the key of the parent or
                    ' grandparent against PROD_DESC_TXT, so both must stay equal to this value.
                    Texto = BD.QueryView("Select PROD_DESC_TXT, Ref_Prod From PRODS Where Ref_Prod=" & TBBrands.Rows(index)("Ref_Prod") & " and modeled=1").Rows(0)(0).ToString

                    ' This Nodes.Add overload takes key, text, image index and selected image
                    ' index; the ImageKey lines after it then choose the image by name.
                    Brand = primer_nivel.Nodes.Add(Texto, Texto, 1, 0)
                    Brand.ImageKey = "WORLD.BMP"
                    Brand.SelectedImageKey = "WORLD.BMP"

                    ' The click handler treats a node named MARKET or MERCADO as the whole market
                    ' and sends no brand filter to Populate_Grid.
                    DorPnode = Brand.Nodes.Add("MARKET", "MARKET", 1, 1)
                    DorPnode.SelectedImageKey = "WORLD.BMP"
                    DorPnode.ImageKey = "WORLD.BMP"
                    'para cada estacion hay una outlet
                    ' de todas las estaciones con productos previamente seleccionados se seleccionan las asociadas a este producto
                    DorP = rsTree.Select(" Ref_Prod= " & TBBrands.Rows(index)("Ref_Prod") & "")
                    For Each EDS In DorP
                        ' Leaf key is the outlet id and text is "id/name"; a right-click on a leaf
                        ' reads the digits before the first "/" of this text into estacion.
                        filaTree = DorPnode.Nodes.Add(EDS("OUTL_ID"), EDS("OUTL_ID") & "/" & EDS("OUTL_NAME"), 2, 2)
                        ' When no BMP named after the trimmed brand exists in Logos_Dir, the leaf
                        ' gets "BLANCA.BMP" instead.
                        If System.IO.File.Exists(Logos_Dir + EDS("Br_name").ToString.Trim + ".BMP") Then
                            tsNAME = EDS("Br_name") & ".BMP"
                        Else
                            tsNAME = "BLANCA.BMP"
                        End If
                        ' Tag format "OUTL_ID/TYPE_OF_OPERATION", for example "1234/2";
                        ' GetOUTL_IDfromTAg reads the part before "/" and
                        ' NodosCheckRecursiveForTypeOper the part after it.
                        filaTree.Tag = EDS("OUTL_ID") & "/" & EDS("TYPE_OF_OPERATION")
                        filaTree.ImageKey = tsNAME
                        filaTree.SelectedImageKey = tsNAME
                    Next

                    ' One level-2 node per brand of this product with positive TOTAL_Vol, ordered
                    ' by N_Sites descending; Distinct keeps a brand listed twice in Brand from
                    ' producing two nodes.
                    sql = "Select Distinct Brand.BR_NAME FROM Brand WHERE (Brand.Ref_Prod=" & TBBrands.Rows(index)("Ref_Prod") & " And TOTAL_Vol>0" & ") ORDER BY Brand.N_Sites DESC;"
                    tb_Indice2 = BD.queryDataTable(sql)
                    For index2 = 0 To tb_Indice2.Rows.Count - 1
                        ' The brand name is the key, so a level-3 click reaches the product node
                        ' through Parent.Parent.
                        DorPnode = Brand.Nodes.Add(tb_Indice2.Rows(index2)("Br_name"), tb_Indice2.Rows(index2)("Br_name"), 1, 1)

                        If File.Exists(Logos_Dir + tb_Indice2.Rows(index2)("Br_name").ToString.Trim + ".BMP") Then
                            tsNAME = tb_Indice2.Rows(index2)("Br_name") & ".BMP"
                        Else
                            tsNAME = "BLANCA.BMP"
                        End If
                        DorPnode.ImageKey = tsNAME
                        DorPnode.SelectedImageKey = tsNAME

                        ' Restricts the leaves to rows of this product whose Br_name equals the
                        ' node's brand.
                        DorP = rsTree.Select("(Ref_Prod= " & TBBrands.Rows(index)("Ref_Prod") & ")  And Br_name = '" & tb_Indice2.Rows(index2)("Br_name") & "'")
                        For Each EDS In DorP
                            filaTree = DorPnode.Nodes.Add(EDS("OUTL_ID"), EDS("OUTL_ID") & "/" & EDS("OUTL_NAME"), 2, 2)
                            If File.Exists(Logos_Dir & EDS("Br_name") & ".BMP") Then
                                tsNAME = EDS("Br_name") & ".BMP"
                            Else
                                tsNAME = "BLANCA.BMP"
                            End If
                            filaTree.ImageKey = tsNAME
                            filaTree.SelectedImageKey = tsNAME
                            filaTree.Tag = EDS("OUTL_ID") & "/" & EDS("TYPE_OF_OPERATION")
                        Next

                    Next

                    tbPotDod.Dispose()
                Next
            End If

            ' Only the LAGAS and NAGAS models get the combined branch for Ref_Prod 1 and 2.
            If (Model = "LAGAS" Or Model = "NAGAS") Then
                'Produce los demás niveles en el caso que sea G&D
                Brand = primer_nivel.Nodes.Add("G&D", "G&D", 1, 0)
                Brand.ImageKey = "WORLD.bmp"
                Brand.SelectedImageKey = "WORLD.bmp"

                DorPnode = Brand.Nodes.Add("MERCADO", "MERCADO", 1, 1)
                DorPnode.SelectedImageKey = "WORLD.bmp"
                DorPnode.ImageKey = "WORLD.bmp"


                ' rsTree is replaced by the rows of products 1 and 2, ordered by outlet id.
                ' Ref_Prod is among the Distinct columns, so an outlet carried for both products
                ' yields two rows and so two leaves under MERCADO and under its brand.
                rsTree = BD.QueryView("SELECT distinct OUTL_ID,concat(OUTL_NAME,' ',LK." & Language & ") as OUTL_NAME, Br_name,Ref_Prod,type_of_Operation as TYPE_OF_OPERATION From VVSR_TAC left join LK on (LK.LK_GRP_NAME ='" + TYPE_OF_OPERATION + "' and LK.BASE_CODE=type_of_Operation) Where TACTIC_ID=" + CStr(tactic_id) + " and (Ref_Prod=1 or Ref_Prod=2) " + "order by OUTL_ID")

                'para cada estacion hay una outlet
                DorP = rsTree.Select("OUTL_ID>0")
                For Each EDS In DorP 'create a leave under the brand labeled with OUTL_ID, OUTL_NAME,
                    filaTree = DorPnode.Nodes.Add(EDS("OUTL_ID"), EDS("OUTL_ID") & "/" & EDS("OUTL_NAME"), 2, 2)
                    If File.Exists(Logos_Dir & EDS("Br_name") & ".BMP") Then
                        tsNAME = EDS("Br_name") & ".BMP"
                    Else
                        tsNAME = "BLANCA.BMP"
                    End If
                    filaTree.ImageKey = tsNAME
                    filaTree.SelectedImageKey = tsNAME
                    filaTree.Tag = EDS("OUTL_ID") & "/" & EDS("TYPE_OF_OPERATION")
                Next

                tbPotDod.Rows.Clear()
                ' Brand nodes of the G&D branch come from both products, ordered by N_Sites
                ' descending, with no volume condition.
                sql = "Select Distinct Brand.BR_NAME FROM Brand WHERE (Brand.Ref_Prod=1 Or Ref_Prod=2) ORDER BY Brand.N_Sites DESC;"
                tbPotDod = BD.queryDataTable(sql)
                If tbPotDod.Rows.Count > 0 Then
                    For index = 0 To tbPotDod.Rows.Count - 1
                        fila = tbPotDod.Rows(index)
                        DorPnode = Brand.Nodes.Add(fila("Br_name"), fila("Br_name"), 1, 1)
                        If File.Exists(Logos_Dir & fila("Br_name") & ".BMP") Then
                            tsNAME = fila("Br_name") & ".BMP"
                        Else
                            tsNAME = "BLANCA.BMP"
                        End If
                        DorPnode.ImageKey = tsNAME
                        DorPnode.SelectedImageKey = tsNAME
                        ' Leaves of each brand are picked from the G&D rows by exact Br_name.
                        DorP = rsTree.Select("Br_name = '" & fila("Br_name") & "'")
                        For Each EDS In DorP ' seleccionan los outlets y se crean los nodos por outlet, 
                            filaTree = DorPnode.Nodes.Add(EDS("OUTL_ID"), EDS("OUTL_ID") & "/" & EDS("OUTL_NAME"), 2, 2)
                            If File.Exists(Logos_Dir & EDS("Br_name") & ".BMP") Then
                                tsNAME = EDS("Br_name") & ".BMP"
                            Else
                                tsNAME = "BLANCA.BMP"
                            End If
                            filaTree.ImageKey = tsNAME
                            filaTree.SelectedImageKey = tsNAME
                            filaTree.Tag = EDS("OUTL_ID") & "/" & EDS("TYPE_OF_OPERATION")
                        Next
                    Next
                End If
            End If

            tbPotDod.Dispose()

            ' Grid settings applied once at load; Populate_Grid later clears the columns and sets
            ' the fill mode again on every rebuild.
            With DataGridView1
                .AutoResizeColumns()
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .AllowUserToResizeColumns = True
                .EnableHeadersVisualStyles = False
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' RGB builds an OLE colour value and ColorTranslator.FromOle turns it into a Color
                ' for the alternating rows.
                .AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(211, 222, 229))
                .ColumnHeadersHeight = 40
            End With

        Catch ex As Exception
            ' A failure part-way leaves the nodes added so far in the tree and only shows the
            ' message.
            MsgBox(ex.Message)
        End Try
        tbPotDod.Dispose()
        ' This needs at least one child under the root, so it is skipped when no product or G&D
        ' node was added.
        If TreeView1.Nodes.Count > 0 AndAlso TreeView1.Nodes(0).Nodes.Count > 0 Then TreeView1.Nodes(0).Nodes(0).EnsureVisible()
        ' The grid panel stays collapsed until a left-click on a level 1, 2 or 3 node fills it.
        VerticalSplitContainer.BorderStyle = BorderStyle.Fixed3D
        VerticalSplitContainer.Panel2.Enabled = True
        VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True
        VerticalSplitContainer.Panel2Collapsed = True

    End Sub
    ''' <summary>
    ''' Walks the whole subtree depth-first and adds the outlet id from the Tag of each checked node
    ''' to list, at any level.
    ''' </summary>
    Private Sub GetSelectedNodes(ByVal nodes As TreeNodeCollection, ByRef list As List(Of String))
        For Each node As TreeNode In nodes
            If node.Checked Then
                list.Add(GetOUTL_IDfromTAg(node.Tag))
            End If
            GetSelectedNodes(node.Nodes, list)
        Next
    End Sub

    Private Sub TreeView1_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles TreeView1.BeforeLabelEdit
        ' Only the root's FullPath has no separator, so the root can never be renamed while deeper
        ' nodes can be when label editing is on; a tactic name that itself contains the separator
        ' would make the root editable too.
        e.CancelEdit = e.Node.FullPath.IndexOf(TreeView1.PathSeparator) = -1
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick

        Try
            Dim slash_pos, start_pos, id_len As Integer
            ' A right-click does not select a node by itself in a TreeView, so the clicked node is
            ' selected first and the menus act on it.
            TreeView1.SelectedNode = e.Node

            ' The right-click branches show a different set of MyMenu2 items for levels 0, 1 and
            ' 2, chosen by position in the menu's Items.
            If (e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 0) Then
                TreeView1.ContextMenuStrip = MyMenu2

                MyMenu2.Items(0).Visible = True
                MyMenu2.Items(1).Visible = True
                MyMenu2.Items(2).Visible = False
                MyMenu2.Items(3).Visible = False
                MyMenu2.Items(4).Visible = False
                MyMenu2.Items(5).Visible = False

            ElseIf (e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 1) Then
                TreeView1.ContextMenuStrip = MyMenu2

                MyMenu2.Items(0).Visible = False
                MyMenu2.Items(1).Visible = False
                MyMenu2.Items(2).Visible = True
                MyMenu2.Items(3).Visible = False
                MyMenu2.Items(4).Visible = False
                MyMenu2.Items(5).Visible = True

            ElseIf (e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 2) Then
                TreeView1.ContextMenuStrip = MyMenu2

                MyMenu2.Items(0).Visible = False
                MyMenu2.Items(1).Visible = False
                MyMenu2.Items(2).Visible = True
                MyMenu2.Items(3).Visible = True
                MyMenu2.Items(4).Visible = True
                MyMenu2.Items(5).Visible = True

            ElseIf (e.Button = Windows.Forms.MouseButtons.Right And e.Node.Level = 3) Then
                ' Leaves use MiMenu instead, and every MyMenu2 item is hidden.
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


                slash_pos = 0
                start_pos = 1
                'This Code check for the "/" an passes whatever is before it as the indentifier for the outlet"
                id_len = Len(NZ(Val(e.Node.Text), 1))
                ' Worked example: text "1234/Station" gives InStr 5, so Mid takes 4 characters
                ' from position 1 and estacion becomes 1234. Text without "/" gives a negative
                ' length, Mid throws, and the Catch below shows the message; leaves built by
                ' TreeView_Load always contain "/".
                slash_pos = InStr(start_pos, e.Node.Text, "/")

                estacion = CDbl(Mid(e.Node.Text, start_pos, slash_pos - start_pos))


            ElseIf (e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 0) Then
                ' Left-click on the root hides the grid.
                VerticalSplitContainer.Panel2Collapsed = True

            ElseIf (e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 1) Then
                'describes the product type when the producto varible is the reference
                VerticalSplitContainer.Panel2Collapsed = True
                DataGridView1.Visible = True
                Dim tb_Indice As New DataTable, idx As Boolean = False
                ' The loop runs one step past the last row: the step where index equals Rows.Count
                ' is reached only when no description matched, and it sets Producto to 5. With two
                ' modeled products and node text "G&D", indexes 0 and 1 fail and index 2 picks
                ' G&D. idx is set on both paths.
                tb_Indice = BD.queryDataTable("Select PROD_DESC_TXT, Ref_Prod From PRODS Where modeled=1")
                For index As Integer = 0 To tb_Indice.Rows.Count
                    If index < tb_Indice.Rows.Count Then

                        If e.Node.Text = tb_Indice.Rows(index)(0).ToString Then
                            Producto = tb_Indice.Rows(index)(1)
                            Me.Text = Leading_Spaces + tactic_name + " | " + tb_Indice.Rows(index)(0).ToString
                            idx = True
                            Exit For
                        End If
                    End If
                    If index = tb_Indice.Rows.Count Then
                        Producto = 5
                        Text = Leading_Spaces + tactic_name + " | " + "G&D"
                        idx = True

                    End If
                Next
                If Not idx Then
                    Producto = Active_Product
                    Me.Text = Leading_Spaces + tactic_name + " | " &
                        NZ(BD.QueryView("Select PROD_DESC_TXT From PRODS Where Ref_Prod=" + CStr(Producto)).Rows(0)(0), "")
                End If

                tb_Indice.Dispose()


                ' The level-1 queries in Populate_Grid never include MyEntidad, so this click
                ' shows every brand of the chosen product whatever string is passed.
                Populate_Grid(Producto, e.Node.Level, If(e.Node.Text = "MERCADO" Or e.Node.Text = "MARKET", "", "And VVSR_TAC.BR_Name='" + e.Node.Text.Replace("'", "''") + "'"))

                ' The panel is opened only after the grid is filled.
                VerticalSplitContainer.Panel2Collapsed = False
                VerticalSplitContainer.Panel2.Enabled = True
                VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True

            ElseIf (e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 2) Then

                Dim tb_Indice As New DataTable, idx As Boolean = False
                ' Same search as level 1, but against the key of the parent product node; a parent
                ' named "G&D" falls through to Producto = 5.
                tb_Indice = BD.queryDataTable("Select PROD_DESC_TXT, Ref_Prod From PRODS Where modeled=1")
                For index As Integer = 0 To tb_Indice.Rows.Count
                    If index < tb_Indice.Rows.Count Then
                        If e.Node.Parent.Name = tb_Indice.Rows(index)(0).ToString Then
                            Producto = tb_Indice.Rows(index)(1)
                            Me.Text = Leading_Spaces + tactic_name & " | " & tb_Indice.Rows(index)(0) & " | " & e.Node.Text
                            idx = True
                            Exit For
                        End If
                    End If
                    If index = tb_Indice.Rows.Count Then
                        Producto = 5
                        Text = Leading_Spaces + tactic_name + " | " + "G&D"
                        idx = True

                    End If
                Next

                tb_Indice.Dispose()


                DataGridView1.Visible = True
                If Not idx Then
                    Producto = Active_Product
                    Me.Text = Leading_Spaces + tactic_name + " | " &
                        NZ(BD.QueryView("Select PROD_DESC_TXT From PRODS Where Ref_Prod=" + CStr(Producto)).Rows(0)(0), "") & " | " & e.Node.Text
                End If

                ' MARKET or MERCADO sends no brand filter; any other brand becomes an extra SQL
                ' condition with each apostrophe doubled so it stays inside the literal, e.g.
                ' O'Neil becomes 'O''Neil'.
                Populate_Grid(Producto, e.Node.Level, IIf(e.Node.Text = "MERCADO" Or e.Node.Text = "MARKET", "", "And VVSR_TAC.BR_Name='" + e.Node.Text.Replace("'", "''") + "'"))

                VerticalSplitContainer.Panel2Collapsed = False
                VerticalSplitContainer.Panel2.Enabled = True
                VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True

            ElseIf (e.Button = Windows.Forms.MouseButtons.Left And e.Node.Level = 3) Then

                Dim tb_Indice As New DataTable, idx As Boolean = False
                tb_Indice = BD.queryDataTable("Select PROD_DESC_TXT, Ref_Prod From PRODS Where modeled=1")
                ' A leaf's grandparent is the product or G&D node, whose key is matched against
                ' the product descriptions.
                Dim parent_node As TreeNode = e.Node.Parent
                For i As Integer = 0 To tb_Indice.Rows.Count
                    If i < tb_Indice.Rows.Count Then
                        If parent_node.Parent.Name = tb_Indice.Rows(i)(0).ToString Then
                            Producto = tb_Indice.Rows(i)(1)
                            Me.Text = Leading_Spaces + tactic_name & " | " & tb_Indice.Rows(i)(0).ToString & " | " & e.Node.Text
                            idx = True
                            Exit For
                        End If
                    End If
                    If i = tb_Indice.Rows.Count Then
                        Producto = 5
                        Text = Leading_Spaces + tactic_name + " | " + "G&D"
                        idx = True

                    End If
                Next

                tb_Indice.Dispose()


                If Not idx Then
                    Producto = Active_Product
                    Me.Text = Leading_Spaces + tactic_name + " | " & NZ(BD.QueryView("Select max(PROD_DESC_TXT) From PRODS Where Ref_Prod=" + CStr(Producto)).Rows(0)(0), "") & " | " & e.Node.Text
                End If

                Dim index3 As Integer = 0

                VerticalSplitContainer.Panel2Collapsed = False
                VerticalSplitContainer.Panel2.Enabled = True
                VerticalSplitContainer.Panel2.VerticalScroll.Enabled = True
                ' The outlet id from the Tag is passed as text and inserted after OUTL_ID= in the
                ' location and distance queries of Populate_Grid.
                Populate_Grid(Producto, e.Node.Level, GetOUTL_IDfromTAg(e.Node.Tag))

            End If

            With DataGridView1
                For i As Integer = 0 To .ColumnCount - 1
                    ' Headers are rebuilt from each column's Name, which is the SQL alias, through
                    ' Translated_Str.
                    .Columns(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
                .EndEdit()
                .Refresh()
                .Parent.Refresh()
            End With

            ' Formats chosen here run after Populate_Grid and override its own for the same
            ' columns; "Mkt Shr", set to "f2" there, is a Double or Decimal not named in the lists
            ' below, so 12.5 ends up shown as "12.5" rather than "12.50".
            With DataGridView1
                For i As Integer = 0 To DataGridView1.ColumnCount - 1
                    If .Columns(i).ValueType IsNot Nothing Then
                        ' Any type whose name contains "Int" takes thousands separators, e.g.
                        ' 1234567 shows as "1,234,567"; with this custom format a zero shows as an
                        ' empty cell.
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            If .Columns(i).Name = "P. E/S" Then
                                .Columns(i).DefaultCellStyle.Format = "0.00"
                            Else
                                .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            End If
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            ' Score columns show no decimals, the efficiency and share columns
                            ' listed next show two fixed decimals, and other decimals show at most
                            ' two, e.g. 1234.5 as "1,234.5".
                            If .Columns(i).Name = "Dmd SCR" Or
                                .Columns(i).Name = "Var Dem" Or
                                .Columns(i).Name = "Oper SCR" Or
                                .Columns(i).Name = "Area SCR" Or
                                .Columns(i).Name = "BC Scr" Then
                                .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            ElseIf .Columns(i).Name = "Eft Mcdo" Or
                                .Columns(i).Name = "Mkt Eff" Or
                                .Columns(i).Name = "Eft Oper" Or
                                .Columns(i).Name = "Oper Eff" Or
                                .Columns(i).Name = "P. E/S" Or
                                .Columns(i).Name.ToUpper = "OUT SHR" Then
                                .Columns(i).DefaultCellStyle.Format = "0.00"
                            Else
                                .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                            End If

                        End If
                    End If
                Next

                ' Leaves no highlighted cell after the refresh.
                .ClearSelection()
                .CurrentCell = Nothing
            End With

        Catch ex As Exception
            ' Exceptions thrown by Populate_Grid before its own Try, such as a failed query or an
            ' outlet with no location row, end up here.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Inserts an unbound image column at position 1 showing Quadator.BMP from Logos_Dir; every
    ''' column after it moves one place right, which changes the fixed column numbers the colouring
    ''' loops use.
    ''' </summary>
    Public Sub logo()
        Dim NewImageCol As New DataGridViewImageColumn
        Dim image As New Bitmap(Logos_Dir + "Quadator.BMP")
        With NewImageCol
            .Image = New Bitmap(image)
            .Name = "Brand"
            .HeaderText = "Brand"
        End With
        DataGridView1.Columns.Insert(1, NewImageCol)
    End Sub


    ''' <summary>
    ''' Recolours the cells from their current values, so colours follow the rows if a header click
    ''' has reordered them. The rules match those Populate_Grid applies, but averages come from
    ''' Grid_Averages and the summary row is found by its label.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        Dim myDgv As DataGridView = DataGridView1
        Const TitleFont As String = "Arial Narrow"
        Const TitleFontSize As Single = 9.75!

        Const MiFont As String = "Arial"
        Const MiFontSize As Single = 11.0!

        ' Single-product grids use one of two column layouts depending on the level last built;
        ' G&D grids use the branch at the end.
        If Not Producto = 5 Then
            If Indice_Global = 2 Or Indice_Global = 3 Then
                ' Columns 5 to 9 are each compared with the column to their left: lower turns red,
                ' higher blue, equal black. For example 800 next to 1000 is red.
                For index As Integer = 5 To 9
                    For index2 As Integer = 0 To myDgv.RowCount - 1
                        If myDgv.Item(1, index2).Value.ToString <> dgv_Labels(2) And
                            NZ(myDgv.Item(2, index2).Value, 0) <> dgv_Labels(2) Then
                            If (NZ(myDgv.Item(index, index2).Value, 0) < NZ(myDgv.Item(index - 1, index2).Value, 0)) Then
                                myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf (NZ(myDgv.Item(index, index2).Value, 0) > NZ(myDgv.Item(index - 1, index2).Value, 0)) Then
                                myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        End If

                        ' The row whose brand cell (column 2 in outlet grids) holds the summary
                        ' label is shown bold on a CornflowerBlue background.
                        If myDgv.Item(2, index2).Value.ToString = dgv_Labels(2) Then
                            myDgv.Rows(index2).DefaultCellStyle.BackColor = Color.CornflowerBlue
                            myDgv.Rows(index2).DefaultCellStyle.Font = New Font(MiFont, MiFontSize, FontStyle.Bold, GraphicsUnit.Point)
                        End If

                    Next
                Next
                ' Columns 10 to 18 are compared with Grid_Averages(index - 4), the slots
                ' Populate_Grid filled for outlet grids; column 10 reads slot 6.
                For index As Integer = 10 To 18
                    For index2 As Integer = 0 To DataGridView1.Rows.Count - 1
                        If (NZ(myDgv.Item(index, index2).Value, 0) < Grid_Averages(index - 4)) And NZ(myDgv.Item(2, index2).Value, 0) <> dgv_Labels(2) Then
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                        ElseIf (NZ(myDgv.Item(index, index2).Value, 0) > Grid_Averages(index - 4)) And NZ(myDgv.Item(2, index2).Value, 0) <> dgv_Labels(2) Then
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                        Else
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                        End If
                    Next
                Next
            Else
                ' Brand grid: column 6 is compared with Grid_Averages(5), the slot Populate_Grid
                ' filled for it; the summary row, found by the label in column 0, is styled
                ' instead.
                Dim index As Integer = 6
                For index2 As Integer = 0 To DataGridView1.Rows.Count - 1
                    If NZ(myDgv.Item(0, index2).Value, 0) <> dgv_Labels(2) Then
                        If (NZ(myDgv.Item(index, index2).Value, 0) < Grid_Averages(index - 1)) Then
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                        ElseIf (NZ(myDgv.Item(index, index2).Value, 0) > Grid_Averages(index - 1)) Then
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                        Else
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                        End If
                    Else
                        myDgv.Rows(index2).DefaultCellStyle.BackColor = Color.CornflowerBlue
                        myDgv.Rows(index2).DefaultCellStyle.Font = New Font(MiFont, MiFontSize, FontStyle.Bold, GraphicsUnit.Point)
                    End If
                Next
                ' Columns 7 to 11 compare with their left neighbour in each non-summary row.
                For index = 7 To 11
                    For index2 As Integer = 0 To myDgv.RowCount - 1
                        If (NZ(myDgv.Item(index, index2).Value, 0) < NZ(myDgv.Item(index - 1, index2).Value, 0)) And
                            (NZ(myDgv.Item(0, index2).Value, 0) <> dgv_Labels(2)) Then
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                        ElseIf (NZ(myDgv.Item(index, index2).Value, 0) > NZ(myDgv.Item(index - 1, index2).Value, 0)) And
                            (NZ(myDgv.Item(0, index2).Value, 0) <> dgv_Labels(2)) Then
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                        Else
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                        End If
                    Next
                Next
                ' Columns 12 to 20 compare with Grid_Averages(index - 1), where Populate_Grid
                ' stored the brand-grid summary values.
                For index = 12 To 20
                    For index2 As Integer = 0 To DataGridView1.Rows.Count - 1
                        If NZ(myDgv.Item(0, index2).Value, 0) <> dgv_Labels(2) Then
                            If (NZ(myDgv.Item(index, index2).Value, 0) < Grid_Averages(index - 1)) Then
                                myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf (NZ(myDgv.Item(index, index2).Value, 0) > Grid_Averages(index - 1)) Then
                                myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        End If
                    Next
                Next
            End If
        ElseIf Producto = 5 Then

            ' Math.Min stops at the last column when the G&D grid has fewer than eight, e.g. with
            ' seven columns only 5 and 6 are coloured.
            For index As Integer = 5 To Math.Min(7, myDgv.ColumnCount - 1)
                For index2 As Integer = 0 To DataGridView1.Rows.Count - 1
                    If NZ(myDgv.Item(0, index2).Value, 0) <> "Mercado" Or
                        NZ(myDgv.Item(0, index2).Value, 0) <> "Market" Then
                        If (NZ(myDgv.Item(index, index2).Value, 0) < Grid_Averages(index - 1)) Then
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                        ElseIf (NZ(myDgv.Item(index, index2).Value, 0) > Grid_Averages(index - 1)) Then
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                        Else
                            myDgv.Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                        End If
                    End If
                Next
            Next
        End If
        myDgv.ClearSelection()
        myDgv.CurrentCell = Nothing

        myDgv = Nothing
    End Sub
    ''' <summary>
    ''' Builds the query for one tree level, binds its result to DataGridView1 with a summary row
    ''' added at the end, then sets widths, formats, cell colours and header colours. Prod is the
    ''' Ref_Prod to show, with 5 meaning products 1 and 2 together; Indice is the node level 1 to 3;
    ''' MyEntidad is an extra brand condition at level 2 or an outlet id at level 3.
    ''' </summary>
    Private Sub Populate_Grid(ByVal Prod As Integer, ByVal Indice As Integer, ByVal MyEntidad As String)
        ' Kept for the header-click handler, which must know which column layout is on screen.
        Indice_Global = Indice
        ' The array is indexed by level, so only sql(Indice) is filled and run.
        Dim sql(5) As String, MyDash_DS As DataSet, VBase As Long = 0
        Dim sql_FilterVolume As String = ""

        ' Backquoted labels are MySQL quoted identifiers, needed because these aliases contain
        ' spaces, "#" or "/".
        If Language = "Spanish" Then
            dgv_Labels = {"Marca", "`# E/S`", "Mercado", "`E/S ID`", "`Vol Tot`", "`P. Mcdo`", "`P. E/S`", "`Eft Mcdo`", "`Vol Ubic`"}
        ElseIf Language = "English" Then
            dgv_Labels = {"Brand", "`# Outl`", "Market", "`OUTL ID`", "`Tol Vol`", "`Mkt Shr`", "`Out Shr`", "`Mkt Efft`", "`Loc Vol`"}
        Else
            dgv_Labels = {"Brand", "`# Outl`", "Market", "`OUTL ID`", "`Tol Vol`", "`Mkt Shr`", "`Out Shr`", "`Mkt Efft`", "`Vol Ubic`"}

        End If

        'Determina si se va a incluir el filtro de Volumen (De esta manera se calcula el network de EDS)
        If My.Settings.ShowClosedOUTL Then
            sql_FilterVolume = ""
        Else
            sql_FilterVolume = "  And (CALC_AFT_CIERRE>0)"
        End If
        If Indice = 1 Then
            If Prod = 5 Then

                ' Inner table tab1 holds one row per outlet with its summed CALC_AFT_CIERRE (V1)
                ' and LOC_Vol (V2) over products 1 and 2; the outer query groups by brand. Out Shr
                ' is the brand's outlet count over all outlets times 100, Mkt Shr its volume over
                ' total volume times 100, and Mkt Eff is Mkt Shr / Out Shr: 10 of 50 outlets (20)
                ' with 30% of volume gives 1.5. Vol Real and Vol Ubic are rounded per-outlet
                ' averages.
                sql(1) = "SELECT tab1.Brd AS " & dgv_Labels(0) & ",  Count(tab1.V1) AS `# EDS`,  Sum(tab1.V1) AS `Tot Vol`,    (Count(tab1.V1)/(SELECT  Count(tab2.V1) " &
    " FROM  (SELECT VVSR_TAC.BR_Name As Brd, VVSR_TAC.OUTL_ID, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS V1 " &
    " FROM VVSR_TAC " &
    " WHERE (((VVSR_TAC.Ref_Prod)=1 Or (VVSR_TAC.Ref_Prod)=2) and VVSR_TAC.CALC_AFT_CIERRE>0) and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) +
    "  GROUP BY BR_NAME, VVSR_TAC.OUTL_ID) As tab2 ))*100  As `Out Shr`, " &
    "  Sum(tab1.V1)/( SELECT  Sum(VVSR_TAC.CALC_AFT_CIERRE) AS V1 FROM VVSR_TAC WHERE (((VVSR_TAC.Ref_Prod)=1 Or (VVSR_TAC.Ref_Prod)=2)) and VVSR_TAC.CALC_AFT_CIERRE>0  and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + ")*100 As `Mkt Shr`, " &
    " (Sum(tab1.V1)/( SELECT  Sum(VVSR_TAC.CALC_AFT_CIERRE) AS V1 FROM VVSR_TAC WHERE (((VVSR_TAC.Ref_Prod)=1 Or (VVSR_TAC.Ref_Prod)=2)) and VVSR_TAC.CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + ")*100)/" &
    " ((Count(tab1.V1)/(SELECT  Count(tab2.V1) " &
    " FROM  (SELECT VVSR_TAC.BR_Name As Brd, VVSR_TAC.OUTL_ID, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS V1 " &
    " FROM VVSR_TAC " &
    " WHERE (((VVSR_TAC.Ref_Prod)=1 Or (VVSR_TAC.Ref_Prod)=2) and VVSR_TAC.CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + ")" &
    "  GROUP BY BR_NAME, VVSR_TAC.OUTL_ID) As tab2 ))*100)  as `Mkt Eff`, " &
    "round(Avg(tab1.V1),0) AS `Vol Real`, round(Avg(tab1.V2),0) AS `Vol Ubic` " &
     " FROM (SELECT VVSR_TAC.BR_Name As Brd, VVSR_TAC.OUTL_ID, Sum(VVSR_TAC.CALC_AFT_CIERRE) AS V1, Sum(VVSR_TAC.LOC_Vol) AS V2 " &
     " FROM (VVSR_TAC) WHERE(" +
     "    (VVSR_TAC.Ref_Prod = 1  Or VVSR_TAC.Ref_Prod = 2)" +
     "   and VVSR_TAC.CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + ") GROUP BY VVSR_TAC.OUTL_ID)  As tab1 " &
     " Group By tab1.Brd " &
     " Order by  Count(tab1.V1) Desc ;"
            Else
                ' Per brand of one product, with HAVING keeping only this product's groups:
                ' columns 0 to 5 are brand, outlet count, total volume, Out Shr, Mkt Shr and Mkt
                ' Eff (ratio of the two shares, the hundreds cancelling), then averaged volumes 6
                ' to 11, averaged scores 12 to 19 and Oper Eff at 20. The summary and colouring
                ' code below relies on these positions.
                sql(1) = "SELECT VVSR_TAC.BR_Name AS " & dgv_Labels(0) & " , Count(VVSR_TAC.CALC_AFT_CIERRE) AS " & dgv_Labels(1) & ",  Sum(VVSR_TAC.CALC_AFT_CIERRE) AS `Tot Vol`, " &
" Count(VVSR_TAC.CALC_AFT_CIERRE)/(Select Count(VVSR_TAC.CALC_AFT_CIERRE) From VVSR_TAC Where VVSR_TAC.Ref_Prod=" + CStr(Prod) + " And CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + " )*100 As `Out Shr`, " &
" Sum(VVSR_TAC.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) From VVSR_TAC Where VVSR_TAC.Ref_Prod=" + CStr(Prod) + " And CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + " )*100 As `Mkt Shr`, " &
"(Sum(VVSR_TAC.CALC_AFT_CIERRE)/(Select Sum(VVSR_TAC.CALC_AFT_CIERRE) From VVSR_TAC Where VVSR_TAC.Ref_Prod=" + CStr(Prod) + " And CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + " ))/( Count(VVSR_TAC.CALC_AFT_CIERRE)/(Select Count(VVSR_TAC.CALC_AFT_CIERRE) From VVSR_TAC Where VVSR_TAC.Ref_Prod=" + CStr(Prod) + " And CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + " )) As `Mkt Eff`, " &
" round(Avg(VVSR_TAC.LOC_Vol),0) AS `Loc Vol`, round(Avg(VVSR_TAC.FL_VOL),0) AS `Fac Vol`, " &
" round(Avg(VVSR_TAC.BRD_VOL),0) AS `Brd Vol`, round(Avg(VVSR_TAC.PRICE_VOL),0) AS `Price Vol`, round(Avg(VVSR_TAC.OPER_VOL),0) AS `Oper Vol`, round(Avg(VVSR_TAC.CALC_AFT_CIERRE),0) AS `Calc Vol`," &
"round(Avg(VVSR_TAC.DMD_SCR),0) AS `DMD SCR`, " &
" round(Avg(VVSR_TAC.TRAFFIC_SCR),0) AS `Traffic SCR`, round(Avg(VVSR_TAC.Fac_SCR),0) AS `Fac SCR`, " &
" round(Avg(VVSR_TAC.BA_SCR),0) AS `BA SCR`, round(Avg(VVSR_TAC.BC_SCR)*100,0) AS `BC SCR`, " &
"round(Avg(VVSR_TAC.PRICE_SCR),0) AS `PRICE SCR`, round(Avg(VVSR_TAC.MERCH_SCR),0) AS `Merch SCR`, " &
" round(Avg(VVSR_TAC.AREA_SCR),0) AS `Area SCR`, round(Avg(VVSR_TAC.CALC_AFT_CIERRE)/Avg(VVSR_TAC.OPER_Vol),2) AS `Oper Eff` " &
    " FROM VVSR_TAC  " &
    " WHERE (VVSR_TAC.CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + "  )" &
     "  GROUP BY VVSR_TAC.BR_Name, VVSR_TAC.Ref_Prod " &
     " HAVING (VVSR_TAC.Ref_Prod=" + CStr(Prod) + ") " &
     " Order by Count(VVSR_TAC.CALC_AFT_CIERRE) Desc ;"
            End If
        ElseIf Indice = 2 Then
            If Prod = 5 Then
                ' One row per outlet of products 1 and 2: id, name, brand, operation type, Vol
                ' Real and Vol Ubic, with MyEntidad adding the brand condition to the inner WHERE.
                sql(2) = "SELECT tab1.IDN as  " & dgv_Labels(3) & ", tab1.Nombre as Name, tab1.Brd " & dgv_Labels(0) & ", LK." &
                    Language & " as 'T Oper', " &
                " Avg(tab1.V1) AS `Vol Real`, Avg(tab1.V2) AS `Vol Ubic` " &
                "  FROM (SELECT  VVSR_TAC.OUTL_ID as IDN,  (VVSR_TAC.OUTL_NAME) as Nombre, VVSR_TAC.BR_Name As Brd," &
                " Sum(VVSR_TAC.CALC_AFT_CIERRE) AS V1, Sum(VVSR_TAC.LOC_Vol) AS V2 " &
                " FROM(VVSR_TAC) " &
                " WHERE(((VVSR_TAC.Ref_Prod = 1) Or (VVSR_TAC.Ref_Prod = 2)) and VVSR_TAC.CALC_AFT_CIERRE>0 and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + " )" + MyEntidad &
                    " GROUP BY BR_NAME, OUTL_ID) " &
                    " As tab1 " &
                    " left join LK on (LK.LK_GRP_NAME ='" & TYPE_OF_OPERATION & "' and LK.BASE_CODE=TYPE_OF_OPERATION)" &
                    " Group By tab1.Brd, tab1.IDN, tab1.Nombre Order By tab1.IDN;"
            Else
                ' One row per outlet of the product, highest CALC_AFT_CIERRE first: columns 0 to 3
                ' identify it, 4 to 9 are volumes ending with Calc Vol, 10 to 18 are scores;
                ' BC_SCR is multiplied by 100 and rounded.
                sql(2) = "SELECT  VVSR_TAC.OUTL_ID as `STORE ID`, VVSR_TAC.OUTL_NAME AS Name, VVSR_TAC.BR_NAME AS " & dgv_Labels(0) & ", " &
                "    LK." & Language & " as 'T Oper', " &
                " VVSR_TAC.LOC_Vol AS `Loc Vol`, " &
                " VVSR_TAC.FL_VOL AS `Fac Vol`, VVSR_TAC.BRD_VOL AS `Brd Vol`, VVSR_TAC.PRICE_VOL AS `Price Vol`, VVSR_TAC.OPER_VOL as `Oper Vol`, " &
                " VVSR_TAC.CALC_AFT_CIERRE AS `Calc Vol`, " &
                " VVSR_TAC.DMD_SCR AS `Dmd Scr`, VVSR_TAC.TRAFFIC_SCR AS `Traffic Scr`, VVSR_TAC.Fac_SCR as `Fac Scr`, " &
                " VVSR_TAC.BA_SCR AS `BA Scr`, round(VVSR_TAC.BC_SCR*100,0) AS `BC Scr`, VVSR_TAC.Price_SCR as `Price SCR`, VVSR_TAC.Merch_SCR as `Merch Scr`, " &
                " round(VVSR_TAC.Area_SCR,0) as `Area Scr`, " &
                " round(VVSR_TAC.Oper_SCR,0) AS `Oper SCR` " &
                " FROM VVSR_TAC left join LK on (LK.LK_GRP_NAME ='" + TYPE_OF_OPERATION + "' and LK.BASE_CODE=TYPE_OF_OPERATION)  " &
                " WHERE ((VVSR_TAC.Ref_Prod=" + CStr(Prod) + " and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + " ) " + MyEntidad + " )" + sql_FilterVolume +
                " Order by VVSR_TAC.CALC_AFT_CIERRE Desc;"
            End If
        ElseIf Indice = 3 Then

            If Prod = 5 Then
                Dim tb_Location As DataTable
                ' The clicked outlet's coordinates come from the tactic's OUTL_TAC row, or from
                ' OUTL when the tactic has none; if neither has a row, Rows(0) throws and the
                ' exception reaches the click handler.
                tb_Location = BD.QueryView("select laty_num, lonx_num from OUTL_TAC where  TACTIC_ID=" + CStr(tactic_id) + " and OUTL_ID=" + MyEntidad)
                If tb_Location.Rows.Count = 0 Then
                    tb_Location = BD.QueryView("select laty_num, lonx_num from OUTL where  OUTL_ID=" + MyEntidad)
                End If
                Dim lat_temp As Double = CDbl(tb_Location.Rows(0)(0))
                Dim lon_temp As Double = CDbl(tb_Location.Rows(0)(1))
                ' Outlets of products 1 and 2 within My.Settings.TA_Distance of the clicked
                ' outlet, nearest first, using the database's GetDistance function; Dist is
                ' rounded to two decimals.
                sql(3) = "SELECT VVSR_TAC.OUTL_ID AS `Store ID`, " &
" VVSR_TAC.OUTL_NAME AS Name, max(VVSR_TAC.BR_NAME) AS " & dgv_Labels(0) & ", LK." & Language & " as 'T Oper'," &
" sum(VVSR_TAC.LOC_Vol) AS `Loc Vol`, " &
" VVSR_TAC.CALC_AFT_CIERRE AS `Calc Vol`," &
"Round(GetDistance(" & lat_temp & "," & lon_temp & ",LATY_NUM,LONX_NUM),2) AS Dist " &
"   FROM (VVSR_TAC )" &
" left join  LK on  VVSR_TAC.TYPE_OF_OPERATION= LK.BASE_CODE and LK.LK_GRP_NAME='" & TYPE_OF_OPERATION & "' " &
" and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + " " &
" WHERE (VVSR_TAC.Ref_Prod=1 or VVSR_TAC.Ref_Prod=2) And GetDistance(" & lat_temp & "," & lon_temp & ",LATY_NUM,LONX_NUM)<= " & My.Settings.TA_Distance &
" and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + " " &
" group by VVSR_TAC.OUTL_ID , VVSR_TAC.OUTL_NAME ,  LK." & Language & " " &
" Order by GetDistance(" & lat_temp & "," & lon_temp & ",LATY_NUM,LONX_NUM);"

            Else
                Dim tb_Location As DataTable
                tb_Location = BD.QueryView("select laty_num, lonx_num from OUTL_TAC where  TACTIC_ID=" + CStr(tactic_id) + " and OUTL_ID=" + MyEntidad)
                If tb_Location.Rows.Count = 0 Then
                    tb_Location = BD.QueryView("select laty_num, lonx_num from OUTL where  OUTL_ID=" + MyEntidad)
                End If
                Dim lat_temp As Double = CDbl(tb_Location.Rows(0)(0))
                Dim lon_temp As Double = CDbl(tb_Location.Rows(0)(1))
                ' Same neighbourhood search for one product, with the outlet-grid columns plus
                ' Oper Eff (Calc Vol over Oper Vol) at 18 and Dist at 19.
                sql(3) = "SELECT VVSR_TAC.OUTL_ID AS `Store ID`, " &
" VVSR_TAC.OUTL_NAME AS Name, VVSR_TAC.BR_NAME AS " & dgv_Labels(0) & ", LK." & Language & " as 'T Oper', " &
" VVSR_TAC.LOC_Vol AS `Loc Vol`, VVSR_TAC.FL_VOL AS `Fac Vol`," &
" VVSR_TAC.BRD_VOL AS `Brd Vol`, VVSR_TAC.PRICE_VOL AS `Price Vol`, VVSR_TAC.OPER_VOL as `Oper Vol`," &
" VVSR_TAC.CALC_AFT_CIERRE AS `Calc Vol`, VVSR_TAC.DMD_SCR AS `DMD SCR`, VVSR_TAC.TRAFFIC_SCR AS `Traffic SCR`, " &
" VVSR_TAC.Fac_SCR as `Fac SCR`, VVSR_TAC.BA_SCR  AS `BA Scr`," &
" VVSR_TAC.BC_SCR*100 AS `BC Scr`, VVSR_TAC.Price_SCR as `Price SCR`, VVSR_TAC.Merch_SCR as `Merch SCR`," &
" round(VVSR_TAC.Area_SCR,0) as `AREA SCR`, " &
"  (VVSR_TAC.CALC_AFT_CIERRE/VVSR_TAC.OPER_VOL) as `Oper Eff`, " &
" Round(GetDistance(" & lat_temp & "," & lon_temp & ",LATY_NUM,LONX_NUM),2) AS Dist " &
"  FROM (VVSR_TAC )" &
" left join  LK on  VVSR_TAC.TYPE_OF_OPERATION= LK.BASE_CODE and LK.LK_GRP_NAME='" & TYPE_OF_OPERATION & "' " &
" and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) +
" WHERE (VVSR_TAC.Ref_Prod=" + CStr(Prod) + ") And GetDistance(" & lat_temp & "," & lon_temp & ",LATY_NUM,LONX_NUM)<= " & My.Settings.TA_Distance &
sql_FilterVolume +
" and VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) +
"  Order by GetDistance(" & lat_temp & "," & lon_temp & ",LATY_NUM,LONX_NUM);"
            End If
        End If
        MyDash_DS = New DataSet
        ' Runs the query built for this level.
        MyDash_DS = BD.queryDataSet(sql(Indice))

        Dim fila As DataRow
        Dim fila_dt As DataTable

        If Indice = 1 Then
            ' NewRow gives a row with the result's columns; its brand cell receives the summary
            ' label, which is how the colouring code recognises it.
            fila = MyDash_DS.Tables(0).NewRow()
            fila(dgv_Labels(0)) = dgv_Labels(2) 'dgv_Labels(0) is the brand Label
            For index As Integer = 1 To 2 '# of outl, tol vol
                ' Columns 1 and 2 (outlet count and total volume) get the sum over brands with
                ' positive Tot Vol, rounded to whole numbers, in both the row and Grid_Averages.
                fila(index) = DORVANEXRound(MyDash_DS.Tables(0).Compute("SUM([" & MyDash_DS.Tables(0).Columns(index).ColumnName.ToString & "])", "[Tot Vol]>0"), 0)
                Grid_Averages(index - 1) = DORVANEXRound(MyDash_DS.Tables(0).Compute("SUM([" & MyDash_DS.Tables(0).Columns(index).ColumnName.ToString & "])", "[Tot Vol]>0"), 0)
            Next
            ' Shares of the whole market are 100 and its efficiency 1, following from the ratios
            ' the queries compute.
            fila(3) = 100
            Grid_Averages(2) = 100
            fila(4) = 100
            Grid_Averages(3) = 100
            fila(5) = 1
            Grid_Averages(4) = 1
            If Prod <> 5 Then
                ' Columns 6 to Count - 3 get an average weighted by each brand's outlet count in
                ' column 1. Example: brands with 3 and 1 outlets and Loc Vol 100 and 200 give (300
                ' + 200) / 4 = 125.
                For index As Integer = 6 To MyDash_DS.Tables(0).Columns.Count - 3
                    fila(index) = 0
                    For index2 As Integer = 0 To MyDash_DS.Tables(0).Rows.Count - 1
                        fila(index) = fila(index) + MyDash_DS.Tables(0).Rows(index2)(index) * MyDash_DS.Tables(0).Rows(index2)(1)
                    Next
                    fila(index) = DORVANEXRound(fila(index) / fila(1), 0)
                    Grid_Averages(index - 1) = fila(index)
                Next

                ' The last two columns, Area SCR and Oper Eff in the brand query, are set to 100
                ' and 1.
                fila(MyDash_DS.Tables(0).Columns.Count - 2) = 100
                Grid_Averages(MyDash_DS.Tables(0).Columns.Count - 2 - 1) = 100
                fila(MyDash_DS.Tables(0).Columns.Count - 1) = 1.0#
                Grid_Averages(MyDash_DS.Tables(0).Columns.Count - 1 - 1) = 1.0#
            ElseIf Prod = 5 Then

                ' The G&D brand grid has only Vol Real and Vol Ubic at 6 and 7, weighted the same
                ' way.
                For index As Integer = 6 To 7
                    fila(index) = 0
                    For index2 As Integer = 0 To MyDash_DS.Tables(0).Rows.Count - 1
                        fila(index) = fila(index) + MyDash_DS.Tables(0).Rows(index2)(index) * MyDash_DS.Tables(0).Rows(index2)(1)
                    Next
                    fila(index) = DORVANEXRound(fila(index) / fila(1), 0)
                    Grid_Averages(index - 1) = fila(index)

                Next

            End If
            ' Added last, so it becomes the final grid row; later loops stop at Rows.Count - 2 to
            ' skip it or read Rows.Count - 1 for the comparison value.
            MyDash_DS.Tables(0).Rows.Add(fila)

        ElseIf Indice = 2 Or Indice = 3 Then
            fila_dt = New DataTable
            fila = MyDash_DS.Tables(0).NewRow()
            fila(dgv_Labels(0)) = dgv_Labels(2) 'dgv_Labels(0) is the brand Label

            ' The average is limited to rows with positive Calc Vol when the column exists; the
            ' G&D outlet grid of level 2 has none and averages over every row.
            Dim avg_Filter As String = If(MyDash_DS.Tables(0).Columns.Contains("Calc Vol"), "[Calc Vol]>0", "")
            ' The upper bound leaves out the last two columns for a single product, which get
            ' fixed values next; for G&D every column from 4 on is averaged, Dist included at
            ' level 3.
            For index As Integer = 4 To MyDash_DS.Tables(0).Columns.Count - If(Prod = 5, 1, 3)
                fila(index) = DORVANEXRound(NZ(MyDash_DS.Tables(0).Compute("AVG([" & MyDash_DS.Tables(0).Columns(index).ColumnName.ToString & "])", avg_Filter), 0), 0)
                Grid_Averages(index - 4) = DORVANEXRound(NZ(MyDash_DS.Tables(0).Compute("AVG([" & MyDash_DS.Tables(0).Columns(index).ColumnName.ToString & "])", avg_Filter), 0), 0)
            Next
            ' For a single product the last two columns get 100 instead of an average. The loop
            ' below then resets a column named "Oper Eff" to 1, wherever it sits.
            If Prod <> 5 Then
                fila(MyDash_DS.Tables(0).Columns.Count - 2) = 100
                ' Slots use index - 4, matching the header-click handler's reads for outlet grids.
                Grid_Averages(MyDash_DS.Tables(0).Columns.Count - 2 - 4) = 100
                fila(MyDash_DS.Tables(0).Columns.Count - 1) = 100
                Grid_Averages(MyDash_DS.Tables(0).Columns.Count - 1 - 4) = 100
            End If
            For index As Integer = 4 To MyDash_DS.Tables(0).Columns.Count - 1

                If MyDash_DS.Tables(0).Columns(index).ColumnName = "Oper Eff" Then
                    fila(index) = 1
                    Exit For

                End If

            Next
            ' Appended after every data row, so it is the last row of the bound grid.
            MyDash_DS.Tables(0).Rows.Add(fila)
        End If
        Try
            With DataGridView1
                If Prod = 5 Then
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                Else
                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                End If

                ' Clearing first lets the grid generate columns for the new table's shape, which
                ' differs per level and product.
                .Columns.Clear()
                .DataSource = MyDash_DS.Tables(0)

                ' Without the new-row placeholder the summary row stays the last row, which the
                ' Rows.Count - 1 comparisons depend on.
                .AllowUserToAddRows = False
                .RowHeadersVisible = False

                ' Column 1 holds the outlet count in brand grids and the name in outlet grids.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                For index As Integer = 1 To .ColumnCount - 1
                    ' Every column but the first starts at width 41; the name checks below widen
                    ' or format specific ones.
                    .Columns(index).Width = 41
                    If (.Columns(index).Name = "Dist" Or .Columns(index).Name = "Oper Eff" Or .Columns(index).Name = "Eft Oper") Then
                        .Columns(index).DefaultCellStyle.Format = "0.##"
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ElseIf (.Columns(index).Name = "Nombre" Or .Columns(index).Name = "Name") Then
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(index).Width = 135
                    ElseIf (.Columns(index).Name.ToUpper = "VOL TOT" Or .Columns(index).Name.ToUpper = "TOT VOL") Then
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Columns(index).Width = 60
                    ElseIf (.Columns(index).Name = "EDS" Or .Columns(index).Name = "Store" Or .Columns(index).Name = "Store ID") Then
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .Columns(index).Width = 80
                    ElseIf (.Columns(index).Name = "MARCA" Or .Columns(index).Name = "Brand") Then
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
                        .Columns(index).Width = 135
                    ElseIf (.Columns(index).Name = "Mkt Shr" Or .Columns(index).Name = "Out Shr") Then
                        .Columns(index).DefaultCellStyle.Format = "f2"
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ElseIf (.Columns(index).Name = "Mkt Eff" Or .Columns(index).Name = "Eft Mcdo") Then
                        .Columns(index).DefaultCellStyle.Format = "0.00"
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ' Mkt Eff below 1 is red, above 1 blue, exactly 1 black; the summary row
                        ' is skipped.
                        For index2 As Integer = 0 To DataGridView1.Rows.Count - 2
                            If (NZ(.Item(index, index2).Value, 0) < 1) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf (NZ(.Item(index, index2).Value, 0) > 1) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        Next
                    ElseIf (.Columns(index).Name = "AREA SCR" Or .Columns(index).Name = "Var Area") Then
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        .Columns(index).Width = 39
                        For index2 As Integer = 0 To DataGridView1.Rows.Count - 2
                            ' AREA SCR within 95 to 105 stays black; below is red, above blue.
                            If (NZ(.Item(index, index2).Value, 0) < 95) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf (NZ(.Item(index, index2).Value, 0) > 105) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        Next
                    ElseIf (.Columns(index).Name = "Vol Ubic") Then
                        .Columns(index).DefaultCellStyle.Format = "N0"
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        For index2 As Integer = 0 To DataGridView1.Rows.Count - 2
                            ' Vol Ubic and Vol Real are compared with the summary row's value in
                            ' the same column.
                            If (NZ(.Item(index, index2).Value, 0) < NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf (NZ(.Item(index, index2).Value, 0) > NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        Next
                    ElseIf (.Columns(index).Name = "Vol Real") Then
                        .Columns(index).DefaultCellStyle.Format = "N0"
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        For index2 As Integer = 0 To DataGridView1.Rows.Count - 2
                            If (NZ(.Item(index, index2).Value, 0) < NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf (NZ(.Item(index, index2).Value, 0) > NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                            End If
                        Next
                    Else
                        .Columns(index).DefaultCellStyle.Format = "N0"
                        .Columns(index).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End If
                Next

                If Prod <> 5 Then

                    If Indice = 2 Or Indice = 3 Then
                        ' Outlet grids: each volume column 5 to 9 compares with its left
                        ' neighbour, so Fac Vol is judged against Loc Vol, Brd Vol against Fac
                        ' Vol, and so on.
                        For index As Integer = 5 To 9
                            For index2 As Integer = 0 To .RowCount - 2
                                If (NZ(.Item(index, index2).Value, 0) < NZ(.Item(index - 1, index2).Value, 0)) Then
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                                ElseIf (NZ(.Item(index, index2).Value, 0) > NZ(.Item(index - 1, index2).Value, 0)) Then
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                                Else
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                                End If
                            Next
                        Next
                        ' Score columns 10 to 18 compare with the summary row's value.
                        For index As Integer = 10 To 18
                            For index2 As Integer = 0 To DataGridView1.Rows.Count - 2
                                If (NZ(.Item(1, index2).Value, "0") <> dgv_Labels(2)) Or
                                    (NZ(.Item(3, index2).Value, "0") <> dgv_Labels(2)) Then
                                    If (NZ(.Item(index, index2).Value, 0) < NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                        .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                                    ElseIf (NZ(.Item(index, index2).Value, 0) > NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                        .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                                    Else
                                        .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                                    End If
                                End If
                            Next
                        Next
                        ' Header colours pair each volume column with the score columns in the
                        ' same colour: 4 with 10 and 11, 5 with 12, 6 with 13 and 14, 7 with 15, 8
                        ' with 16 and 17, 9 with 18.
                        .Columns(4).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                        .Columns(5).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
                        .Columns(6).HeaderCell.Style.BackColor = System.Drawing.Color.Tomato
                        .Columns(7).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
                        .Columns(8).HeaderCell.Style.BackColor = System.Drawing.Color.SteelBlue
                        .Columns(9).HeaderCell.Style.BackColor = System.Drawing.Color.Black
                        .Columns(9).HeaderCell.Style.ForeColor = System.Drawing.Color.White

                        .Columns(10).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                        .Columns(11).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                        .Columns(12).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
                        .Columns(13).HeaderCell.Style.BackColor = System.Drawing.Color.Tomato
                        .Columns(14).HeaderCell.Style.BackColor = System.Drawing.Color.Tomato
                        .Columns(15).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
                        .Columns(16).HeaderCell.Style.BackColor = System.Drawing.Color.SteelBlue
                        .Columns(17).HeaderCell.Style.BackColor = System.Drawing.Color.SteelBlue
                        .Columns(18).HeaderCell.Style.BackColor = System.Drawing.Color.Black
                        .Columns(18).HeaderCell.Style.ForeColor = System.Drawing.Color.White

                    Else

                        ' Brand grids: column 6 compares with the summary row, which is itself
                        ' found by the label in column 0 and styled bold on CornflowerBlue.
                        Dim index As Integer = 6
                        For index2 As Integer = 0 To DataGridView1.Rows.Count - 1
                            If (NZ(.Item(index, index2).Value, 0) < NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) And
                                (NZ(.Item(0, index2).Value, 0) <> dgv_Labels(2)) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                            ElseIf (NZ(.Item(index, index2).Value, 0) > NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) And
                                (NZ(.Item(0, index2).Value, 0) <> dgv_Labels(2)) Then
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                            Else
                                .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                            End If
                            If (NZ(.Item(0, index2).Value, 0) = dgv_Labels(2)) Then
                                .Rows(index2).DefaultCellStyle.BackColor = Color.CornflowerBlue
                                .Rows(index2).DefaultCellStyle.Font = New Font("Arial", 11.0!, FontStyle.Bold, GraphicsUnit.Point)
                            End If
                        Next
                        ' The same left-neighbour and summary comparisons as the outlet grid,
                        ' shifted two columns right by the extra count and share columns.
                        For index = 7 To 11
                            For index2 As Integer = 0 To .RowCount - 2
                                If (NZ(.Item(index, index2).Value, 0) < NZ(.Item(index - 1, index2).Value, 0)) Then
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                                ElseIf (NZ(.Item(index, index2).Value, 0) > NZ(.Item(index - 1, index2).Value, 0)) Then
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                                Else
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                                End If
                            Next
                        Next
                        For index = 12 To 20
                            For index2 As Integer = 0 To DataGridView1.Rows.Count - 2
                                If (NZ(.Item(index, index2).Value, 0) < NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Red
                                ElseIf (NZ(.Item(index, index2).Value, 0) > NZ(.Item(index, DataGridView1.Rows.Count - 1).Value, 0)) Then
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Blue
                                Else
                                    .Item(index, index2).Style.ForeColor = System.Drawing.Color.Black
                                End If

                            Next
                        Next
                        ' Same colour pairing shifted by two: 6 with 12 and 13, 7 with 14, 8 with
                        ' 15 and 16, 9 with 17, 10 with 18 and 19, 11 with 20.
                        .Columns(6).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                        .Columns(7).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
                        .Columns(8).HeaderCell.Style.BackColor = System.Drawing.Color.Tomato
                        .Columns(9).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
                        .Columns(10).HeaderCell.Style.BackColor = System.Drawing.Color.SteelBlue
                        .Columns(11).HeaderCell.Style.BackColor = System.Drawing.Color.Black
                        .Columns(11).HeaderCell.Style.ForeColor = System.Drawing.Color.White

                        .Columns(12).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                        .Columns(13).HeaderCell.Style.BackColor = System.Drawing.Color.MediumSeaGreen
                        .Columns(14).HeaderCell.Style.BackColor = System.Drawing.Color.Yellow
                        .Columns(15).HeaderCell.Style.BackColor = System.Drawing.Color.Tomato
                        .Columns(16).HeaderCell.Style.BackColor = System.Drawing.Color.Tomato
                        .Columns(17).HeaderCell.Style.BackColor = System.Drawing.Color.Orange
                        .Columns(18).HeaderCell.Style.BackColor = System.Drawing.Color.SteelBlue
                        .Columns(19).HeaderCell.Style.BackColor = System.Drawing.Color.SteelBlue
                        .Columns(20).HeaderCell.Style.BackColor = System.Drawing.Color.Black
                        .Columns(20).HeaderCell.Style.ForeColor = System.Drawing.Color.White

                    End If
                End If

                If Prod = 5 Then
                    For index As Integer = 2 To .Columns.Count - 1
                        ' G&D grids widen every column from 2 on by 40%; 41 becomes 57.4, stored
                        ' as 57.
                        .Columns(index).Width = (.Columns(index).Width + .Columns(index).Width * 0.4)
                    Next
                End If
                ' The JPCST model hides the operation-type column when the query produced one.
                If Model = "JPCST" AndAlso .Columns.Contains("T Oper") Then
                    .Columns("T Oper").Visible = False
                End If

                .ScrollBars = ScrollBars.Both


                For index As Integer = 0 To .ColumnCount - 1
                    .Columns(index).HeaderText = Translated_Str(.Columns(index).Name)
                Next

                .ClearSelection()
                .CurrentCell = Nothing

                .DefaultCellStyle.Font = New Font("Arial", 11.0!, FontStyle.Regular, GraphicsUnit.Point)

                ' RowTemplate only shapes rows the grid creates after this point.
                .RowTemplate.Height = 30
            End With
        Catch ex As Exception
            ' Only errors from binding and formatting reach this handler; query errors above
            ' propagate to the caller.
            MsgBox(ex.Message + "/ " + ex.Source)
        End Try
    End Sub


    ''' <summary>
    ''' Looks up the coordinates of estacion for this tactic and centres the map there; with no
    ''' matching row nothing happens.
    ''' </summary>
    Private Sub MapaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapaToolStripMenuItem.Click
        Dim mydtOChart As New DataTable
        Dim mydrOChart As DataRow
        Dim mystring As String = "SELECT LONX_NUM, LATY_NUM from OUTL_TAC where " &
                    " TACTIC_ID=" + CStr(tactic_id) +
        " and OUTL_ID= " +
        estacion.ToString + ";"
        mydtOChart = BD.queryDataTable(mystring)

        If mydtOChart.Rows.Count > 0 Then
            mydrOChart = mydtOChart.Rows(0)

            Try
                ' PointLatLng takes latitude first, so LATY_NUM comes before LONX_NUM.
                _myBCGmap.Position = New GMap.NET.PointLatLng(Convert.ToDouble(mydrOChart("LATY_NUM")), Convert.ToDouble(mydrOChart("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub FotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Opens the one-page form for the outlet in estacion, with a form chosen by Model; iniID runs
    ''' before Show so the form has its outlet when it appears.
    ''' </summary>
    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click
        If (Model = "JPCST") Then
            Dim myform2 As New frmOnePAGER_JP

            myform2.iniID(estacion)
            myform2.Show()


        ElseIf (Model = "HOCST") Then
            MsgBox("not yet")
        ElseIf (Model = "CLSUPER") Then
            MsgBox("not yet")
        ElseIf (Model = "LAGAS" Or Model = "NAGAS") Then
            Dim myf As New frmOnePAGER
            myf.iniID(estacion)
            myf.Show()
        Else
            MsgBox("No RO form for current study:" + Country_name)
        End If
    End Sub

    Private Sub VerticalSplitContainer_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles VerticalSplitContainer.SplitterMoved

        ' Above 25 rows the grid switches to vertical scrolling only; otherwise the scroll setting
        ' from Populate_Grid stays.
        If DataGridView1.RowCount > 25 Then
            DataGridView1.ScrollBars = ScrollBars.Vertical

        End If

    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Exit Sub
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sets n and every descendant to the same state. Assignments can raise AfterCheck, which does
    ''' no further work while flagCheckNode is True.
    ''' </summary>
    Private Sub NodosCheckRecursive1(ByVal n As TreeNode, ByVal check As Boolean)
        n.Checked = check
        Dim child As TreeNode
        For Each child In n.Nodes
            NodosCheckRecursive1(child, check)
        Next child
    End Sub
    ''' <summary>
    ''' Only leaves change, and only when the type after "/" in their Tag equals some value in the
    ''' table's first column: with Tag "1234/2" and a table holding "2", the leaf gets checked.
    ''' Leaves of other types keep their state, and every child is visited whatever the level.
    ''' </summary>
    Private Sub NodosCheckRecursiveForTypeOper(ByVal n As TreeNode, ByVal check As Boolean, ByVal tbTypeOper As DataTable)
        Dim child As TreeNode
        If n.Level = 3 Then
            For x As Integer = 0 To tbTypeOper.Rows.Count - 1
                If CStr(n.Tag).Split("/"c)(1) = tbTypeOper.Rows(x)(0).ToString Then
                    n.Checked = check
                End If
            Next
        End If
        For Each child In n.Nodes
            NodosCheckRecursiveForTypeOper(child, check, tbTypeOper)
        Next child
    End Sub

    ''' <summary>
    ''' Guard against re-entry: the cascades below set Checked on other nodes, which raises
    ''' AfterCheck again.
    ''' </summary>
    Dim flagCheckNode As Boolean = False
    ''' <summary>
    ''' After a check change, builds an OR list of all checked leaves, fetches the distinct
    ''' operation types among those outlets, and cascades the change down the clicked node. Checking
    ''' a node checks only descendant leaves of those types; unchecking, or any change while no leaf
    ''' is checked, sets every descendant.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterCheck

        If Not flagCheckNode Then
            flagCheckNode = True
            gTreeCheckNodeWhere = " ("
            For Each node As TreeNode In TreeView1.Nodes
                ' The clicked node is already in its new state here, so a newly checked leaf is
                ' part of the list.
                GetSelectedNodes(node.Nodes)
            Next
            Dim tbTypeOper As DataTable = Nothing

            If gTreeCheckNodeWhere = " (" Then
                ' Tree levels here run 0 to 3, so this test lets the cascade run for every node.
                If Not e.Node.Level = 4 Then
                    NodosCheckRecursive1(e.Node, e.Node.Checked)
                End If
            Else
                ' Removing the last two characters drops the trailing "Or" and the ")" closes it:
                ' " ( OUTL.OUTL_ID = 12 Or OUTL.OUTL_ID = 34 Or" becomes " ( OUTL.OUTL_ID = 12 Or
                ' OUTL.OUTL_ID = 34 )", and removing "OUTL." leaves plain OUTL_ID for the VVSR_TAC
                ' query.
                gTreeCheckNodeWhere = gTreeCheckNodeWhere.Substring(0, gTreeCheckNodeWhere.Length - 2)
                gTreeCheckNodeWhere += ")"
                gTreeCheckNodeWhere = gTreeCheckNodeWhere.Replace("OUTL.", "")
                tbTypeOper = BD.QueryView("select distinct type_of_operation from VVSR_TAC Where  VVSR_TAC.TACTIC_ID=" + CStr(tactic_id) + "  and " + gTreeCheckNodeWhere)
                If Not e.Node.Level = 4 Then
                    If e.Node.Checked = True Then
                        NodosCheckRecursiveForTypeOper(e.Node, e.Node.Checked, tbTypeOper)
                    Else
                        NodosCheckRecursive1(e.Node, e.Node.Checked)
                    End If

                End If
            End If
            If tbTypeOper IsNot Nothing Then

            End If
            ' Cleared only after the cascade, so the AfterCheck calls it triggered were ignored.
            flagCheckNode = False

        End If
    End Sub

    Private Sub DisplaySelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisplaySelectionToolStripMenuItem.Click
        MsgBox("not yet")
    End Sub
    ''' <summary>
    ''' Appends " OUTL.OUTL_ID = &lt;id&gt; Or" for each checked leaf (level 3) at any depth;
    ''' callers seed gTreeCheckNodeWhere with " (" beforehand and trim the final "Or".
    ''' </summary>
    Private Sub GetSelectedNodes(ByVal nodes As TreeNodeCollection)
        For Each node As TreeNode In nodes

            If node.Checked And node.Level = 3 Then
                gTreeCheckNodeWhere = gTreeCheckNodeWhere + " OUTL.OUTL_ID = " + CStr(GetOUTL_IDfromTAg(node.Tag)) + " Or"
            End If
            GetSelectedNodes(node.Nodes)
        Next
    End Sub
    Dim ISCB As Integer = 0
    Private Sub GetSelectedNodesCircle(ByVal nodes As TreeNodeCollection)
        For Each node As TreeNode In nodes
            If node.Checked And node.Level = 3 Then
                ' UNION of the rows of this tactic and of TACTIC_ID 0 for Ref_Prod 1, so an outlet
                ' with coordinates in either counts as positioned.
                Dim location As DataTable = BD.QueryView("select laty_num, lonx_num from VVSR_TAC where OUTL_ID = " + CStr(GetOUTL_IDfromTAg(node.Tag)) + " and TACTIC_ID=" + CStr(tactic_id) + "  and ref_prod=1 UNION select laty_num, lonx_num from VVSR_TAC where OUTL_ID = " + CStr(GetOUTL_IDfromTAg(node.Tag)) + "  and TACTIC_ID=" + CStr(0) + " and ref_prod= 1")
                If location.Rows.Count > 0 Then
                    MsgBox("not yet")
                    ISCB = ISCB + 1

                Else
                    ' Otherwise the message names the outlet that has no coordinates.
                    MsgBox("This EDS " + CStr(GetOUTL_IDfromTAg(node.Tag)) + " doesn't have position")

                End If
            End If
            GetSelectedNodesCircle(node.Nodes)
        Next
    End Sub
    Private Sub CirclesToSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CirclesToSelectionToolStripMenuItem.Click

        rThereCircles = True
        Dim mypersonalobject(0) As Object
        mypersonalobject(0) = 0

        MsgBox("not yet")
        rThereCircles = True
        Exit Sub
    End Sub

    Private Sub ClearCirclesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearCirclesToolStripMenuItem.Click
        MsgBox("not yet")
        rThereCircles = False
        Exit Sub

    End Sub

    ''' <summary>
    ''' Passes the checked leaves to frmAutoTactics2 as a condition such as " ( OUTL.OUTL_ID = 12
    ''' )", keeping the OUTL. prefix; with nothing checked it only reports that.
    ''' </summary>
    Private Sub AutomaticTacticsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutomaticTacticsToolStripMenuItem.Click


        gTreeCheckNodeWhere = " ("
        For Each node As TreeNode In TreeView1.Nodes
            GetSelectedNodes(node.Nodes)
        Next
        If gTreeCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")
        Else
            gTreeCheckNodeWhere = gTreeCheckNodeWhere.Substring(0, gTreeCheckNodeWhere.Length - 2)
            gTreeCheckNodeWhere += ")"
            Dim AT2 As New frmAutoTactics2
            AT2.Ini_(gTreeCheckNodeWhere)
            ' Cleared once handed over, so the next AfterCheck or menu click starts from an empty
            ' string.
            gTreeCheckNodeWhere = ""
            AT2.Show()
        End If


    End Sub

    Private Sub HideToolStripMenuItem_Click(sender As Object, e As EventArgs)
        TreeView1.Visible = False

        TreeView1.Width = 0

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles tsbCollapse.Click
        ' Tag 1 means the tree panel is showing: collapse it and flip the tag to 0; any other Tag,
        ' unset included, takes the branch that shows it again and sets 1.
        If tsbCollapse.Tag = 1 Then
            VerticalSplitContainer.Panel1Collapsed = True
            tsbCollapse.Image = My.Resources.restore
            tsbCollapse.Tag = 0

        Else
            VerticalSplitContainer.Panel1Collapsed = False
            tsbCollapse.Image = My.Resources.collapse1
            tsbCollapse.Tag = 1

        End If

    End Sub

    Private Sub btn_Copy_Click(sender As Object, e As EventArgs) Handles btn_Copy.Click
        ' The capture must exist before it is handed to the clipboard; formImage stays referenced
        ' by the form until the next capture disposes it.
        GetFormImage()
        Clipboard.SetDataObject(formImage)
    End Sub

    ''' <summary>
    ''' Copies the window onto a bitmap sized to the whole form, borders and title bar included in
    ''' the size.
    ''' </summary>
    Private Sub GetFormImage()
        ' Make a Bitmap the size of the form.
        Dim gr_src As Graphics = Me.CreateGraphics
        If formImage IsNot Nothing Then formImage.Dispose()
        formImage = New Bitmap(Me.Size.Width, Me.Size.Height, gr_src)

        ' Draw the form onto the Bitmap.
        Dim gr_dest As Graphics = Graphics.FromImage(formImage)
        Dim hSrcDC As IntPtr = gr_src.GetHdc
        Dim hDestDC As IntPtr = gr_dest.GetHdc

        ' Whole width minus client width is both side borders together, and half of it is one
        ' border; whole height minus client height, minus one side border, is taken as the height
        ' above the client area. Example: width 816 with client 800 gives 16 and 8; height 639
        ' with client 600 gives 39 and 31.
        Dim twips_wid As Integer = Me.Width - Me.ClientRectangle.Width
        Dim twips_hgt As Integer = Me.Height - Me.ClientRectangle.Height
        Dim twips_x As Integer = (twips_wid \ 2)
        Dim twips_y As Integer = twips_hgt - twips_x

        ' The source origin is moved left and up by those amounts so the copy starts at the
        ' window's top-left corner rather than the client area's.
        BitBlt(hDestDC,
            0, 0, Me.ClientRectangle.Width + twips_wid,
            Me.ClientRectangle.Height + twips_hgt,
            hSrcDC, -twips_x, -twips_y, &HCC0020)
        ' Each HDC from GetHdc is released before its Graphics is disposed.
        gr_src.ReleaseHdc(hSrcDC)
        gr_dest.ReleaseHdc(hDestDC)
        gr_src.Dispose()
        gr_dest.Dispose()
    End Sub

    Private Sub GetFormImageNoTitle()
        ' Make a Bitmap slightly smaller than the form.
        Dim gr_src As Graphics = Me.CreateGraphics
        ' 18 pixels narrower and 100 shorter than the form, and the blit below copies client
        ' pixels from row 55 of the source onto column -5 of the bitmap.
        formImage = New Bitmap(Me.Size.Width - 18, Me.Size.Height - 100, gr_src)

        ' Draw the form onto the Bitmap.
        Dim gr_dest As Graphics = Graphics.FromImage(formImage)
        Dim hSrcDC As IntPtr = gr_src.GetHdc
        Dim hDestDC As IntPtr = gr_dest.GetHdc

        Dim twips_wid As Integer = Me.Width - Me.ClientRectangle.Width
        Dim twips_hgt As Integer = Me.Height - Me.ClientRectangle.Height
        Dim twips_x As Integer = (twips_wid \ 2)
        Dim twips_y As Integer = twips_hgt - twips_x


        BitBlt(hDestDC,
            -5, 0, Me.ClientRectangle.Width,
            Me.ClientRectangle.Height,
            hSrcDC, 0, 55, &HCC0020)
        gr_src.ReleaseHdc(hSrcDC)
        gr_dest.ReleaseHdc(hDestDC)
    End Sub
    ''' <summary>
    ''' GDI bitmap block transfer used by both capture methods, given the device contexts that
    ''' Graphics.GetHdc returns.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (
        ByVal hdcDest As IntPtr,
        ByVal nXDest As Integer,
        ByVal nYDest As Integer,
        ByVal nWidth As Integer,
        ByVal nHeight As Integer,
        ByVal hdcSrc As IntPtr,
        ByVal nXSrc As Integer,
        ByVal nYSrc As Integer,
        ByVal dwRop As Integer) As Long
    ''' <summary>
    ''' Returns the part of the Tag before the first "/" as an Integer: "1234/2" gives 1234. A Tag
    ''' of Nothing throws, and a non-numeric first part fails the conversion.
    ''' </summary>
    Function GetOUTL_IDfromTAg(ByVal tag As String) As Integer
        Dim pos() As String = tag.Split("/")
        Return pos(0)

    End Function
    ''' <summary>
    ''' Returns the part after the first "/" as an Integer: "1234/2" gives 2; a Tag without "/" has
    ''' no second part and throws.
    ''' </summary>
    Function GetTypeOperationfromTAg(ByVal tag As String) As Integer
        Dim pos() As String = tag.Split("/")
        Return pos(1)

    End Function
End Class
