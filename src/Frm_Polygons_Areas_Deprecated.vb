' Shows stored map areas as a checkbox tree (a root named by Market_Name, then Level1 groups,
' Level2 groups and area leaves) and draws the checked areas as filled polygons on GMap overlays.
' loading rebuilds the tree from the AREAS table, saving which nodes were expanded before clearing
' it and expanding the matching nodes again afterwards. ToolStripButton1 collects the checked
' leaves into an SQL OR clause in zones, which loadArea turns into polygons. A right-click on a
' leaf stores its AREA_ID in Clicked_Polygon_Node, and most context-menu actions read that value.
' INI must be called first, because editing, centring and the child forms use the map control and
' main form it supplies.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.Grouping
Public Class Frm_Polygons_Areas_Deprecated
    ''' <summary>
    ''' Hold the expanded nodes saved by GetSelectedNodesToStayOpen until ExpandSelectedNodes reads
    ''' them. Level 1 is matched by text, level 2 by parent text plus text, and level 3 by Tag.
    ''' </summary>
    Dim nodeNivel1() As String
    Dim nodeNivel2(,) As String
    Dim nodeNivel3() As Integer
    ''' <summary>
    ''' Each count is the next free index in its array and the number of entries that
    ''' ExpandSelectedNodes scans.
    ''' </summary>
    Dim nodeNivel1count, nodeNivel2count, nodeNivel3count As Integer
    ''' <summary>
    ''' Tree icons keyed by colour string, plus a "white" key for group nodes, so an area leaf can
    ''' use its stored colour as its ImageKey.
    ''' </summary>
    Public photoList1 As New System.Windows.Forms.ImageList

    Private _myBCGmap As GMapControl
    Private _mymainForm As DORVANEX_MAINFORM_2020

    ''' <summary>
    ''' Set while a check cascade runs, so the AfterCheck events raised by the cascade itself return
    ''' at once.
    ''' </summary>
    Dim flagCheckNode As Boolean = False
    ''' <summary>
    ''' OR-joined AREA_ID conditions built by GetSelectedNodesTactic; loadArea trims the trailing "
    ''' or " before using it.
    ''' </summary>
    Dim zones As String = ""

    ''' <summary>
    ''' AREA_ID of the last right-clicked area leaf; stays 0 until a leaf is right-clicked.
    ''' </summary>
    Dim Clicked_Polygon_Node As Integer = 0
    ''' <summary>
    ''' Third "/"-separated part of the clicked leaf's text, or 0 when the text has fewer than three
    ''' parts.
    ''' </summary>
    Dim Area_TacticID As Integer = 0

    ''' <summary>
    ''' Must run before any action that edits, centres or opens child forms, since those use these
    ''' two references.
    ''' </summary>
    Sub INI(ByVal mymap As GMapControl, ByVal winny As Form)
        _myBCGmap = mymap
        _mymainForm = winny
    End Sub

    Private Sub Frm_Polygons_Areas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The reports menu item is visible only when running as the Planner application.
        If _AppID = Utilities.AppID.Planner Then
            ReportesToolStripMenuItem.Visible = True
        Else
            ReportesToolStripMenuItem.Visible = False
        End If


        loading()
    End Sub


    ''' <summary>
    ''' Order matters: save the expanded nodes, clear and rebuild, expand again, then release the
    ''' saved data. Rename, delete and refresh all call this to show database changes.
    ''' </summary>
    Sub loading()
        Dim nodeList As TreeNode
        nodeNivel1count = 0
        nodeNivel2count = 0
        nodeNivel3count = 0

        butColor.BackColor = My.Settings.TA_COLOR
        ColorDialog1.Color = My.Settings.TA_COLOR

        ' The saved-node arrays are recreated empty on every rebuild; row 0 of nodeNivel2 holds
        ' the parent text and row 1 the node text.
        ReDim nodeNivel1(TreeView1.Nodes.Count + 1)
        ReDim nodeNivel2(2, TreeView1.Nodes.Count + 1)
        ReDim nodeNivel3(TreeView1.Nodes.Count + 1)

        ' Must run before TreeView1.Nodes.Clear below, or the expansion state would already be
        ' gone.
        For Each tn As TreeNode In TreeView1.Nodes
            GetSelectedNodesToStayOpen(tn.Nodes)
        Next

        Dim names As String

        Dim Count As Integer = 0

        Dim filter As String = ""

        ' Users from other companies do not see one Level1 group; the filter applies to the Level1
        ' and Level2 queries that drive the loops.
        If ApplicationEmpresaUser <> "DORVANEX" Then
            filter = " and level1 <> 'DORVANEX PROD'"
        End If

        ' Every distinct non-empty colour gets a 16x16 swatch under its own string as the key, so
        ' each leaf's ImageKey finds its icon.
        Dim color_areas = BD.QueryView("select distinct color from AREAS where color <>''")
        Dim color_node As TreeNode

        photoList1.Images.Clear()
        photoList1.Images.Add("white", PintarWhite())

        For fai As Integer = 0 To color_areas.Rows.Count - 1

            photoList1.Images.Add(color_areas.Rows(fai).Item("color"), Pintar(color_areas.Rows(fai).Item("color")))

        Next

        TreeView1.ImageList = photoList1

        TreeView1.Nodes.Clear()

        ' Stops redrawing while many nodes are added; EndUpdate below redraws once.
        TreeView1.BeginUpdate()

        Dim TA_node As TreeNode
        Dim Site_node As TreeNode
        ' The root is level 0, so Level1 nodes are level 1, Level2 nodes level 2 and area leaves
        ' level 3, which the level tests elsewhere rely on.
        TA_node = TreeView1.Nodes.Add(Market_Name)
        TA_node.SelectedImageKey = "white"
        TA_node.ImageKey = "white"

        TA_node.TreeView.ShowPlusMinus = True


        Dim myAREAs As New DataTable


        myAREAs = BD.queryDataTable("Select * FROM AREAS order by Area_name;")

        names = ""


        Dim dt As DataTable = New DataTable()
        dt = BD.queryDataTable("Select distinct Level1 FROM AREAS Where 1=1 " & filter & "  order by Level1;")
        Dim dta As DataTable
        dta = BD.queryDataTable("Select distinct Level1, Level2 FROM AREAS Where 1=1 " & filter & " order by Level1,Level2;")

        Try

            'Reading the data 
            For Each dr1 As DataRow In dt.Rows

                Site_node = TA_node.Nodes.Add(dr1("Level1"))
                Site_node.Tag = dr1("Level1")
                Site_node.SelectedImageKey = "white"
                Site_node.ImageKey = "white"

                ' Doubling apostrophes keeps DataTable.Select expressions valid, e.g. St. John's
                ' becomes level1='St. John''s'.
                For Each dr As DataRow In dta.Select("level1='" & dr1("Level1").ToString.Replace("'", "''") & "'")

                    color_node = Site_node.Nodes.Add(dr("Level2"))
                    color_node.Tag = dr("Level2")
                    color_node.SelectedImageKey = "white"
                    color_node.ImageKey = "white"

                    ' Leaves come from the in-memory myAREAs table, filtered on both levels, so
                    ' there is one database read for all areas.
                    For Each dr_area As DataRow In myAREAs.Select("level1='" & dr("Level1").ToString.Replace("'", "''") & "' and level2='" & dr("Level2").ToString.Replace("'", "''") & "'")

                        nodeList = color_node.Nodes.Add(NZ(dr_area("Area_name"), 0))
                        ' The leaf Tag is AREA_ID as a string; checking, expanding, right-clicking
                        ' and classification read it back.
                        nodeList.Tag = dr_area("AREA_ID").ToString
                        nodeList.ImageKey = NZ(dr_area("color"), 0)
                        nodeList.SelectedImageKey = NZ(dr_area("color"), 0)
                        Count = Count + 1
                    Next

                Next
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        TreeView1.EndUpdate()
        ' The root is always expanded; other nodes open only if they match a saved entry.
        TreeView1.Nodes.Item(0).Expand()


        For Each tn As TreeNode In TreeView1.Nodes
            ExpandSelectedNodes(tn.Nodes)
        Next

        ' Releases the saved nodes; ExpandSelectedNodes must not run again until loading has saved
        ' a fresh set.
        nodeNivel1 = Nothing
        nodeNivel2 = Nothing
        nodeNivel3 = Nothing

        TreeView1.CheckBoxes = True
    End Sub
    ''' <summary>
    ''' Draws a 16x16 swatch. A numeric string is read as a packed ARGB integer; any other string
    ''' goes through ColorTranslator.FromHtml (such as "#FF0000" or "Red"). If parsing fails the
    ''' bitmap stays transparent. The fill starts at (1,1), so the top row and left column are left
    ''' unpainted.
    ''' </summary>
    Private Function Pintar(ByVal colorARGB As String) As Image
        Dim imagen As New Bitmap(16, 16)
        Dim g As Graphics = Graphics.FromImage(imagen)
        Try

            If IsNumeric(colorARGB) Then
                g.FillRectangle(New SolidBrush(Color.FromArgb(colorARGB.Replace("#", ""))), New Rectangle(1, 1, 16, 16))
            Else
                g.FillRectangle(New SolidBrush(ColorTranslator.FromHtml(colorARGB)), New Rectangle(1, 1, 16, 16))
            End If
        Catch ex As Exception
        End Try
        g.Dispose()
        Return imagen
    End Function

    ''' <summary>
    ''' Same swatch layout as Pintar, filled white; used for the root and group nodes.
    ''' </summary>
    Private Function PintarWhite() As Image
        Dim imagen As New Bitmap(16, 16)
        Dim g As Graphics = Graphics.FromImage(imagen)
        g.FillRectangle(New SolidBrush(Color.White), New Rectangle(1, 1, 16, 16))
        g.Dispose()
        Return imagen
    End Function

    ''' <summary>
    ''' Walks the rebuilt tree recursively and expands each node that matches a saved entry. Level 2
    ''' needs the parent text too, so a Level2 name that appears under two Level1 groups opens only
    ''' under the one that was open.
    ''' </summary>
    Sub ExpandSelectedNodes(ByVal nodes As TreeNodeCollection)
        Dim i2 As Integer, i As TreeNode
        Try
            For Each i In nodes
                If i.Level = 1 Then
                    For i2 = 0 To nodeNivel1count - 1
                        If nodeNivel1(i2) = i.Text Then
                            i.Expand()
                            Exit For
                        End If
                    Next

                ElseIf i.Level = 2 Then
                    For i2 = 0 To nodeNivel2count - 1
                        If nodeNivel2(0, i2) = i.Parent.Text And nodeNivel2(1, i2) = i.Text Then
                            i.Expand()
                            Exit For
                        End If
                    Next

                ElseIf i.Level = 3 Then
                    For i2 = 0 To nodeNivel3count - 1
                        ' The leaf Tag is a string and the saved value an Integer; VB converts
                        ' them when comparing.
                        If nodeNivel3(i2) = i.Tag Then
                            i.Expand()
                            Exit For
                        End If
                    Next
                End If

                ExpandSelectedNodes(i.Nodes)
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Records every expanded node at levels 1 to 3, recursing into children whether or not the
    ''' parent is expanded; any exception ends the scan silently.
    ''' </summary>
    Sub GetSelectedNodesToStayOpen(ByVal nodes As TreeNodeCollection)
        Dim i As TreeNode
        Try

            For Each i In nodes
                If i.IsExpanded Then
                    If i.Level = 1 Then
                        nodeNivel1(nodeNivel1count) = i.Text
                        nodeNivel1count += 1

                    ElseIf i.Level = 2 Then
                        nodeNivel2(0, nodeNivel2count) = i.Parent.Text
                        nodeNivel2(1, nodeNivel2count) = i.Text
                        nodeNivel2count += 1

                    ElseIf i.Level = 3 Then
                        nodeNivel3(nodeNivel3count) = i.Tag
                        nodeNivel3count += 1
                    End If
                End If
                GetSelectedNodesToStayOpen(i.Nodes)
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Removes drawn polygons and markers from the polygons overlay and polygons from
    ''' Circle_Overlay.
    ''' </summary>
    Private Sub Clear_Btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Clear_Btn.Click
        polygons.Polygons.Clear()
        Circle_Overlay.Polygons.Clear()
        polygons.Markers.Clear()

    End Sub


    ''' <summary>
    ''' Gives the node and all its descendants the same checked state; each assignment raises
    ''' AfterCheck again.
    ''' </summary>
    Private Sub NodosCheckRecursive(ByVal n As TreeNode, ByVal check As Boolean)
        Dim node As TreeNode
        n.Checked = check
        For Each node In n.Nodes
            NodosCheckRecursive(node, check)
        Next
    End Sub
    Private Sub TreeView1_AfterCheck(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.TreeViewEventArgs) _
      Handles TreeView1.AfterCheck
        ' Only the event raised by the user's own check passes this guard; the nested events from
        ' NodosCheckRecursive find the flag set and do nothing.
        If Not flagCheckNode Then
            flagCheckNode = True
            ' loading builds nodes only at levels 0 to 3, so checking any of them cascades to all
            ' its descendants.
            If e.Node.Level <> 4 Then ' Check/Uncheck if empty child nodes or nodes with locations
                NodosCheckRecursive(e.Node, e.Node.Checked)
            End If

            flagCheckNode = False
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' zones is rebuilt from scratch on each click, so only the boxes checked now are drawn.
        zones = ""

        For Each tn As TreeNode In TreeView1.Nodes
            GetSelectedNodesTactic(tn.Nodes)
        Next
        loadArea()
        ' Polygons from earlier clicks are made hit-testable as well, because the loop covers the
        ' whole overlay.
        For idd As Integer = 0 To polygons.Polygons.Count - 1

            polygons.Polygons(idd).IsHitTestVisible = True

        Next
    End Sub

    ''' <summary>
    ''' Appends " AREAS.AREA_ID = &lt;Tag&gt; or " for each checked leaf, recursing through the
    ''' whole tree. For leaves 5 and 9 this gives " AREAS.AREA_ID = 5 or  AREAS.AREA_ID = 9 or ".
    ''' </summary>
    Private Sub GetSelectedNodesTactic(nodes As TreeNodeCollection)
        Dim i As TreeNode
        For Each i In nodes
            If i.Checked And i.Level = 3 Then
                zones = zones & " AREAS.AREA_ID = " & i.Tag & " or "
            End If
            GetSelectedNodesTactic(i.Nodes)
        Next
    End Sub
    ''' <summary>
    ''' Coordinates arrive ordered by AREA_ID, then SeqNum. Each change of AREA_ID closes the
    ''' previous area's polygon. The last area has no following change, so it is built after the
    ''' loop. One red marker is placed at the mean of all vertices read.
    ''' </summary>
    Sub loadArea()


        If zones.Length = 0 Then

            MsgBox("please select at least one zone")
        Else

            ' Removes the final "or " and leaves a trailing space, e.g. "... AREAS.AREA_ID = 9 ".
            zones = zones.Substring(0, zones.Length - 3)

            Dim dt_ver As DataTable = BD.QueryView("select Lat, Lon, Area_NAME,AREAS.AREA_ID  from AREAS_COORDINATES" &
                " inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID ) where " + zones +
                " order by AREAS.AREA_ID, SeqNum")

            Dim areas As DataTable = BD.QueryView("select AREA_ID,Color,Area_NAME, transparencia from AREAS where " + zones +
                                                  " order by AREAS.AREA_ID")

            ' 0 means no polygon has been started, so the first row opens one without emitting
            ' anything.
            Dim Area_ID As Integer = 0
            Dim AreaCoord As New List(Of PointLatLng)
            Dim center_Lat, center_Lon As New Single

            center_Lat = 0
            center_Lon = 0
            Dim tran_ As Integer = 40
            For x As Integer = 0 To dt_ver.Rows.Count - 1
                If Area_ID <> dt_ver.Rows(x).Item("AREA_ID") Then
                    If Area_ID <> 0 Then


                        Dim pol As New GMap.NET.WindowsForms.GMapPolygon(AreaCoord, "polygon")
                        Dim colorApoli As String = ""
                        Dim colorNamePoli As String = ""

                        Dim currentAreaColorb() As DataRow
                        ' Name, colour and transparency come from the matching AREAS row. If no
                        ' row matches, the colour stays empty and tran_ keeps its previous value.
                        currentAreaColorb = areas.Select("AREA_ID = " & Area_ID & "")

                        For Each currentAreaColor As DataRow In currentAreaColorb
                            colorApoli = NZ(currentAreaColor.Item("color"), 0)
                            colorNamePoli = currentAreaColor.Item("Area_NAME").trim
                            tran_ = NZ(currentAreaColor.Item("transparencia"), 40)
                        Next
                        ' The override fills with the chosen button colour at a fixed alpha of 40.
                        If ckBx_Color.Checked = True Then
                            pol.Fill = New SolidBrush(Color.FromArgb(40, butColor.BackColor))
                        Else
                            Try
                                Dim Color_1 As String = NZ(colorApoli, "").trim
                                If (Color_1 <> "") Then
                                    Dim prev_ As SolidBrush


                                    ' A numeric string such as "-65536" is read as the packed ARGB
                                    ' integer, here opaque red. Any other value is parsed as HTML.
                                    If IsNumeric(Color_1.Replace("#", "")) Then
                                        prev_ = New SolidBrush(Color.FromArgb(Color_1.Replace("#", "")))
                                    Else
                                        prev_ = New SolidBrush(ColorTranslator.FromHtml(CStr(Color_1)))
                                    End If

                                    ' FromArgb(alpha, colour) keeps the RGB and replaces the alpha
                                    ' with tran_. A tran_ outside 0 to 255 throws, and the catch
                                    ' then fills red at 40.
                                    pol.Fill = New SolidBrush(Color.FromArgb(tran_, prev_.Color))
                                Else
                                    pol.Fill = New SolidBrush(Color.FromArgb(40, Color.Red))
                                End If

                            Catch ex As Exception
                                pol.Fill = New SolidBrush(Color.FromArgb(40, Color.Red))
                            End Try
                        End If

                        pol.Name = colorNamePoli
                        pol.Stroke = New Pen(Color.Black, 5)
                        ' The area ID travels with the polygon in its Tag.
                        pol.Tag = Area_ID
                        polygons.Polygons.Add(pol)
                    End If
                    ' Starts the next area with a fresh vertex list; the old list now belongs to
                    ' the polygon just added.
                    Area_ID = dt_ver.Rows(x).Item("AREA_ID")
                    AreaCoord = New List(Of PointLatLng)
                    AreaCoord.Add(New PointLatLng(Double.Parse(dt_ver.Rows(x).Item("lat").ToString), Double.Parse(dt_ver.Rows(x).Item("lon").ToString)))
                    center_Lat += dt_ver.Rows(x).Item("lat")
                    center_Lon += dt_ver.Rows(x).Item("lon")
                Else
                    AreaCoord.Add(New PointLatLng(Double.Parse(dt_ver.Rows(x).Item("lat").ToString), Double.Parse(dt_ver.Rows(x).Item("lon").ToString)))
                    center_Lat += dt_ver.Rows(x).Item("lat")
                    center_Lon += dt_ver.Rows(x).Item("lon")
                End If
            Next

            ' The mean covers every vertex of every selected area, e.g. (10,20) and (12,22) give
            ' (11,21).
            center_Lat /= dt_ver.Rows.Count
            center_Lon /= dt_ver.Rows.Count

            ' One marker serves the whole selection. Its tooltip shows the first row's AREA_ID,
            ' which is the lowest selected ID because of the ORDER BY.
            Dim Area_label As New GMap.NET.WindowsForms.Markers.GMarkerGoogle(New PointLatLng(center_Lat, center_Lon), GMarkerGoogleType.red_big_stop)

            With Area_label
                If dt_ver.Rows.Count > 0 Then
                    .ToolTipText = dt_ver.Rows(0).Item("AREA_ID")
                    .ToolTipMode = MarkerTooltipMode.Always
                End If
            End With

            objects.Markers.Add(Area_label)

            ' Builds the last area's polygon from the list still open when the loop ends, with
            ' Area_ID holding that area's ID.
            Dim pol_stay As New GMap.NET.WindowsForms.GMapPolygon(AreaCoord, "polygon")
            Dim colorApoli_sta As String = ""
            Dim colorNamePoli_sta As String = ""

            Dim currentAreaColorb_sta() As DataRow
            currentAreaColorb_sta = areas.Select("AREA_ID = " & Area_ID & "")

            For Each currentAreaColor As DataRow In currentAreaColorb_sta
                colorApoli_sta = NZ(currentAreaColor.Item("color"), 0)
                colorNamePoli_sta = currentAreaColor.Item("Area_NAME")
                tran_ = NZ(currentAreaColor.Item("transparencia"), 40)
            Next
            If ckBx_Color.Checked = True Then
                ' Unlike the polygons built inside the loop, the override here uses the area's
                ' tran_ as its alpha.
                pol_stay.Fill = New SolidBrush(Color.FromArgb(tran_, butColor.BackColor))
            Else
                Try


                    Dim Color_1 As String = NZ(colorApoli_sta, "").trim
                    If (Color_1 <> "") Then
                    Dim prev_ As SolidBrush


                    If IsNumeric(Color_1.Replace("#", "")) Then
                        prev_ = New SolidBrush(Color.FromArgb(Color_1.Replace("#", "")))
                    Else
                        prev_ = New SolidBrush(ColorTranslator.FromHtml(CStr(Color_1)))
                    End If

                    ' The stored colour takes the area's transparencia as its alpha.
                    pol_stay.Fill = New SolidBrush(Color.FromArgb(tran_, prev_.Color))
                    Else
                        pol_stay.Fill = New SolidBrush(Color.FromArgb(40, Color.Red))
                    End If
                Catch ex As Exception
                    pol_stay.Fill = New SolidBrush(Color.FromArgb(tran_, Color.Red))

                End Try


            End If

            pol_stay.Name = colorNamePoli_sta
            pol_stay.Stroke = New Pen(Color.Black, 5)
            pol_stay.Tag = Area_ID
            ' Set here directly; ToolStripButton1 also sets it on every polygon after this
            ' returns.
            pol_stay.IsHitTestVisible = True
            polygons.Polygons.Add(pol_stay)
        End If
    End Sub

    Private Sub butColor_Click(sender As Object, e As EventArgs) Handles butColor.Click
        If Not ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then

            butColor.BackColor = ColorDialog1.Color
        End If
        ' Runs whichever button closes the dialog, so ColorDialog1.Color is saved as the default
        ' colour either way.
        My.Settings.TA_COLOR = ColorDialog1.Color
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Passes the clicked area to the shared polygon editor: it sets the shared AREA_ID and edit
    ''' flags, feeds its vertices to Utilities.AddPoint_for_Polygon, redraws, shows the main form's
    ''' save button, zooms and closes this form.
    ''' </summary>
    Private Sub TSM_EDIT_Click(sender As Object, e As EventArgs) Handles TSM_EDIT.Click
        AREA_ID = Clicked_Polygon_Node
        Edit_Polygon = True

        Draw_Poly_Flag = True

        ' Grouping by LAT, LON drops repeated coordinates, so a closing vertex equal to the first
        ' is not fed to the editor twice.
        Dim dt_ver As DataTable = BD.QueryView("select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES" &
        " inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID & " Group by LAT, LON " &
        " order by AREAS.AREA_ID, SeqNum")

        Dim areas As DataTable = BD.QueryView("select AREA_ID,Color,Area_NAME from AREAS where Area_ID=" & AREA_ID &
                                              " order by AREAS.AREA_ID")

        For ii As Integer = 0 To dt_ver.Rows.Count - 1
            Utilities.AddPoint_for_Polygon(New PointLatLng(dt_ver.Rows(ii).Item("lat"), dt_ver.Rows(ii).Item("lon")))
        Next
        Utilities.RegeneratePolygon(_myBCGmap)

        _mymainForm.But_Save_Poly.Visible = True

        _myBCGmap.ZoomAndCenterMarkers("polygons")

        Me.Close()
    End Sub

    Private Sub TreeView1_MouseDown(sender As Object, e As MouseEventArgs) Handles TreeView1.MouseDown

        Try
            ' Cleared on every mouse-down, so a right-click that misses an area leaf shows no
            ' menu.
            TreeView1.ContextMenuStrip = Nothing
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim clickedNode As TreeNode = Me.TreeView1.GetNodeAt(New Point(e.X, e.Y))

                If clickedNode IsNot Nothing AndAlso clickedNode.Level = 3 Then
                    TreeView1.ContextMenuStrip = CMS_MENU
                    CMS_MENU.Show(Cursor.Position)
                    ' The string Tag is converted to Integer; every later menu action reads this
                    ' value.
                    Clicked_Polygon_Node = clickedNode.Tag
                    Dim Parts() As String
                    ' Text such as "North/Zone/12" gives 12. A non-numeric third part throws, and
                    ' the catch shows the message.
                    Parts = clickedNode.Text.Split("/")
                    If Parts.Length < 3 Then
                        Area_TacticID = 0
                    Else
                        Area_TacticID = Parts(2)
                    End If

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub TSM_RENAME_Click(sender As Object, e As EventArgs) Handles TSM_RENAME.Click
        AREA_ID = Clicked_Polygon_Node
        Dim sNewNAme As String
        ' InputBox returns an empty string on Cancel, so the trim test skips the update.
        sNewNAme = InputBox("New area name:")

        If sNewNAme.Trim.Length > 0 Then
            ' Backslashes and apostrophes are doubled for the SQL string literal, e.g. a'b\c
            ' becomes 'a''b\\c'.
            BD.QueryUpdate("update AREAS set Area_Name='" & sNewNAme.Replace("\", "\\").Replace("'", "''") & "' where AREA_ID=" & AREA_ID)
        End If
        loading()
    End Sub

    Private Sub TSM_Delete_Click(sender As Object, e As EventArgs) Handles TSM_Delete.Click
        ' Only rows flagged Deletable=1 may be removed; if the count is 0 the action stops here.
        If BD.QueryView("select count(*) from AREAS  where AREA_ID=" & Clicked_Polygon_Node & " and Deletable=1").Rows(0).Item(0) = 0 Then
            MsgBox("This area cannot be deleted...")
            Exit Sub
        End If

        Dim dd = MessageBox.Show("You want to delete this area?", "Delete", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If dd = Windows.Forms.DialogResult.Yes Then
            ' Outlet links and coordinates are deleted before the AREAS row they refer to.
            BD.QueryDelete("Delete from AREAS_OUTL where Area_ID=" & Clicked_Polygon_Node)
            BD.QueryDelete("Delete from AREAS_COORDINATES where Area_ID=" & Clicked_Polygon_Node)
            BD.QueryDelete("Delete from AREAS where AREA_Id=" & Clicked_Polygon_Node)
            MsgBox("Deleted")
        End If
        loading()

    End Sub

    Private Sub UpdateOUTLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateOUTLToolStripMenuItem.Click

        updateAREA(Clicked_Polygon_Node)

    End Sub

    ''' <summary>
    ''' Rebuilds the outlet links for one area. It closes the vertex ring by appending the first
    ''' vertex again, tests each outlet in dt_OUTL with IsPointInPolygon, deletes the old links and
    ''' writes the matches in one multi-row REPLACE INTO.
    ''' </summary>
    Public Sub updateAREA(AREA_ID As Integer)

        Dim temp_list As New List(Of PointLatLng)
        Dim dt_area As DataTable = BD.QueryView("Select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES" &
                                                " inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID & "" &
                                                " order by AREAS.AREA_ID, SeqNum")

        For xw As Integer = 0 To dt_area.Rows.Count - 1
            temp_list.Add(New PointLatLng(Double.Parse(dt_area.Rows(xw).Item("lat")), Double.Parse(dt_area.Rows(xw).Item("Lon"))))
        Next

        ' Needs at least one coordinate row, because index 0 is read before the Try.
        temp_list.Add(New PointLatLng(Double.Parse(dt_area.Rows(0).Item("lat")), Double.Parse(dt_area.Rows(0).Item("Lon"))))
        Try

            ' Old links are removed first, so outlets no longer inside are unlinked; if none
            ' match, the area is left with no links.
            BD.QueryDelete("Delete From AREAS_OUTL where Area_ID=" & AREA_ID)

            Dim sqlinsert As String

            sqlinsert = "Replace INTO AREAS_OUTL(OUTL_ID, AREA_ID) VALUES "

            Dim count_insert As Integer = 0

            For xw As Integer = 0 To dt_OUTL.Rows.Count - 1

                If IsPointInPolygon(temp_list, New PointLatLng(NZ(dt_OUTL.Rows(xw).Item("LATY_NUM"), 0), NZ(dt_OUTL.Rows(xw).Item("LONX_NUM"), 0))) = True Then
                    If count_insert > 0 Then
                        ' For outlets 7 and 11 in area 3 the statement becomes "... VALUES  (7,3),
                        ' (11,3)".
                        sqlinsert = sqlinsert & ", (" & dt_OUTL.Rows(xw).Item("OUTL_ID") & "," & AREA_ID & ")"
                    Else
                        sqlinsert = sqlinsert & " (" & dt_OUTL.Rows(xw).Item("OUTL_ID") & "," & AREA_ID & ")"
                    End If

                    count_insert += 1

                End If
            Next

            If count_insert = 0 Then
                MsgBox("No outlets were found within the polygon ---")
            Else
                MsgBox(count_insert.ToString & " outlets were found within Area " & AREA_ID)
                BD.QueryInsert(sqlinsert)
            End If

            polygons.Markers.Clear()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ReportesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportesToolStripMenuItem.Click

    End Sub

    Private Sub MarketReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketReviewToolStripMenuItem.Click
        Dim nc = 0

        AREA_ID = Clicked_Polygon_Node

        Try
            ' Links are computed only when the area has none yet; any error here is ignored and
            ' the review still opens.
            nc = BD.QueryView("select count(*) from AREAS_OUTL where area_id=" & AREA_ID).Rows(0).Item(0)

            If nc = 0 Then
                updateAREA(AREA_ID)
            End If

        Catch ex As Exception
        End Try

        Dim Revs_ As New MARKET_REVIEW


        With Revs_
            .ini_(AREA_ID, _myBCGmap, getTacticIDfromArea(AREA_ID))

            .Show()
        End With


    End Sub

    Function getTacticIDfromArea(area_id As Integer) As Integer

        ' A NULL tactic_id gives 0; at least one AREAS row must exist for the ID.
        getTacticIDfromArea = NZ(BD.QueryView("select tactic_id from AREAS where area_id=" & area_id).Rows(0).Item(0), 0)
    End Function
    Private Sub QuadrrantToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadrrantToolStripMenuItem.Click

        Dim cu As New frmQuad1()
        AREA_ID = Clicked_Polygon_Node

        Dim tact_id = NZ(BD.QueryView("Select tactic_id From AREAS Where AREA_ID=" & AREA_ID).Rows(0).Item(0), 0)

        ' An area linked to a tactic opens the quadrant form in tactic mode; otherwise it opens in
        ' plain-area mode.
        If tact_id > 0 Then

            With cu
                .set_IS_THIS_A_AREA_IN_TACTIC(AREA_ID, getTacticIDfromArea(AREA_ID))

                .INI(_myBCGmap)

                .Show()
            End With

        Else
            With cu

                .set_is_an_Area(AREA_ID)

                .INI(_myBCGmap)

                .Show()
            End With

        End If

    End Sub

    Private Sub TS_MS_mass_tactics_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub DisplaySelectionToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub TS_CIRCLE2Seleccion_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ckBx_Color_Click(sender As Object, e As EventArgs) Handles ckBx_Color.Click
        ' The colour button is visible only while the colour override is checked.
        butColor.Visible = ckBx_Color.Checked


    End Sub

    Private Sub SetColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetColorToolStripMenuItem.Click
        AREA_ID = Clicked_Polygon_Node


        ' FromArgb(ToArgb) drops any known-colour name, so ToHtml writes hex such as "#FF0000";
        ' alpha is not kept. The tree icon changes only after the next loading.
        BD.QueryUpdate("update AREAS set Color='" & ColorTranslator.ToHtml(Color.FromArgb(butColor.BackColor.ToArgb)) &
                       "' where AREA_ID=" & AREA_ID)
    End Sub

    ''' <summary>
    ''' Uses the same closed ring as updateAREA, but only counts the FLUJOS points inside and
    ''' reports the count; nothing is written.
    ''' </summary>
    Private Sub UpdateFlujosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateFlujosToolStripMenuItem.Click
        AREA_ID = Clicked_Polygon_Node
        Dim temp_list As New List(Of PointLatLng)
        Dim dt_area As DataTable = BD.QueryView("Select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES" &
                                                " inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID &
                                                " order by AREAS.AREA_ID, SeqNum")

        For xw As Integer = 0 To dt_area.Rows.Count - 1
            temp_list.Add(New PointLatLng(Double.Parse(dt_area.Rows(xw).Item("lat")), Double.Parse(dt_area.Rows(xw).Item("Lon"))))
        Next

        temp_list.Add(New PointLatLng(Double.Parse(dt_area.Rows(0).Item("lat")), Double.Parse(dt_area.Rows(0).Item("Lon"))))
        Try

            Dim dt_flujos As DataTable = BD.queryDataTable(" Select LATiY, LONGX From FLUJOS")

            Dim count_insert As Integer = 0


            For xw As Integer = 0 To dt_flujos.Rows.Count - 1

                If IsPointInPolygon(temp_list, New PointLatLng(NZ(dt_flujos.Rows(xw).Item("LATiY"), 0), NZ(dt_flujos.Rows(xw).Item("LONGX"), 0))) = True Then
                    count_insert += 1
                End If

            Next

            If count_insert = 0 Then
                MsgBox("No traffic counts were found within the polygon ---" & AREA_ID)
            Else
                MsgBox(count_insert.ToString & " Traffic counts were found within Area " & AREA_ID)
            End If

            polygons.Markers.Clear()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub SaveToBoundsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToBoundsToolStripMenuItem.Click
        Dim sql As String
        Dim AreaID = Clicked_Polygon_Node
        Dim myareaPolygon As DataTable = BD.queryDataTable("Select * From AREAS_COORDINATES Where(AREA_ID = " & AreaID & ") order by seqNum")

        If myareaPolygon.Rows.Count > 0 Then

            ' If the first and last stored vertices differ, a copy of the first is added with the
            ' next SeqNum, so the ring the bounds query builds is closed.
            If myareaPolygon.Rows(0).Item("LAT") <> myareaPolygon.Rows(myareaPolygon.Rows.Count - 1).Item("LAT") Or
                   myareaPolygon.Rows(0).Item("LON") <> myareaPolygon.Rows(myareaPolygon.Rows.Count - 1).Item("LON") Then

                ' Invariant culture keeps a decimal point in the SQL whatever the machine's
                ' locale.
                BD.QueryInsert("Insert into AREAS_COORDINATES (Seqnum, LAT, LON, Area_ID) Values (" & (myareaPolygon.Rows(myareaPolygon.Rows.Count - 1).Item("Seqnum") + 1) & ", " &
                               Convert.ToString(myareaPolygon.Rows(0).Item("LAT"), System.Globalization.CultureInfo.InvariantCulture) & ", " &
                               Convert.ToString(myareaPolygon.Rows(0).Item("LON"), System.Globalization.CultureInfo.InvariantCulture) & ", " &
                               Clicked_Polygon_Node & " )")
            End If

        End If

        ' Raises MySQL's GROUP_CONCAT limit so long rings are not cut short, then builds WKT in
        ' lat-lon order: vertices (1 2),(1 3),(2 3) plus the added (1 2) give POLYGON((1 2,1 3,2
        ' 3,1 2)).
        sql = "SET group_concat_max_len=4294967295;  SET @ID=" & Clicked_Polygon_Node & ";" +
            " Update AREAS  Set Bounds=( Select   ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY SeqNum) ,'))' ) )" +
            "  From(AREAS_COORDINATES)  Where(AREA_ID = @ID)  Group by  AREAS_COORDINATES.AREA_ID)  where AREA_ID=@ID;"

        BD.ExecuteQuerytAlter(sql)

    End Sub

    Private Sub FilterAreaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FilterAreaToolStripMenuItem.Click
        AREA_ID = Clicked_Polygon_Node

        ' The saved filter limits outlets to this area's AREAS_OUTL links, so it matches only what
        ' updateAREA last wrote.
        My.Settings.OUTL_FILTER = "OUTL.outl_id in (Select outl_id from AREAS_OUTL where  AREAS_OUTL.AREA_ID =" & AREA_ID & ")"
        My.Settings.Save()

    End Sub

    Private Sub NetworkClassificationToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles NetworkClassificationToolStripMenuItem.Click
        GetSelectedNodesClassification(TreeView1.Nodes)
    End Sub

    ''' <summary>
    ''' For each checked leaf, compares the area's own outlet with the average volumes of the
    ''' qualifying outlets inside the area's Bounds (lat-lon points, as written by SaveToBounds),
    ''' then colours every AREAS row with that OUTL_ID.
    ''' </summary>
    Private Sub GetSelectedNodesClassification(nodes As TreeNodeCollection)
        Dim i As TreeNode
        For Each i In nodes
            If i.Checked And i.Level = 3 Then

                Dim OUTL_ID As Integer = BD.QueryView("Select OUTL_ID FROM AREAS Where AREA_ID=" & i.Tag).Rows(0).Item(0)

                Dim Area_query = "Select  AVG(CALC_VOL) As AVG_Vol , AVG(Loc_Vol) As AVG_LVol  From VVSR_TAC  Where Tactic_ID = 0 And (VVSR_TAC.CALC_VOL > 0) And (VVSR_TAC.`Ref_Prod`=" & Active_Product &
                        ")  And VVSR_TAC.OUTL_ID In (Select OUTL_ID  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=" &
                        i.Tag & "), point(OUTL.LATY_NUM, OUTL.LONX_NUM))); "

                Dim dt_avg_area As DataTable = BD.queryDataTable(Area_query)

                ' With no qualifying outlets, the averages come back null and the area keeps its colour.
                If Not IsDBNull(dt_avg_area.Rows(0).Item(0)) AndAlso Not IsDBNull(dt_avg_area.Rows(0).Item(1)) Then
                Dim AREA_AVG_CALC_VOL As Double = dt_avg_area.Rows(0).Item(0)
                Dim AREA_AVG_LOC_VOL As Double = dt_avg_area.Rows(0).Item(1)

                Dim dt_out = BD.queryDataTable("Select CALC_VOL, LOC_VOL FROM VVSR Where OUTL_ID=" & OUTL_ID & " And VVSR.`Ref_Prod`=" & Active_Product)

                ' Retail volumes are converted to Double before they are compared with the
                ' averages. At least one VVSR row is needed for the active product.
                Dim RETAIL_CALC_VOL As Double = dt_out.Rows(0).Item(0)
                Dim RETAIL_LOC_VOL As Double = dt_out.Rows(0).Item(1)

                ' With averages calc 100 and loc 50, retail 120/60 gives red, 80/60 orange, 120/40
                ' green and 80/40 blue. A loc value equal to its average, or calc equal to its
                ' average with loc below, matches no branch and the colour stays.
                If RETAIL_CALC_VOL >= AREA_AVG_CALC_VOL And RETAIL_LOC_VOL > AREA_AVG_LOC_VOL Then
                    BD.QueryUpdate("update AREAS set Color='" & ColorTranslator.ToHtml(Color.Red) & "' where OUTL_ID=" & OUTL_ID)
                ElseIf RETAIL_CALC_VOL < AREA_AVG_CALC_VOL And RETAIL_LOC_VOL > AREA_AVG_LOC_VOL Then
                    BD.QueryUpdate("update AREAS Set Color='" & ColorTranslator.ToHtml(Color.Orange) & "' where OUTL_ID=" & OUTL_ID)
                ElseIf RETAIL_CALC_VOL > AREA_AVG_CALC_VOL And RETAIL_LOC_VOL < AREA_AVG_LOC_VOL Then
                    BD.QueryUpdate("update AREAS Set Color='" & ColorTranslator.ToHtml(Color.Green) & "' where OUTL_ID=" & OUTL_ID)
                ElseIf RETAIL_CALC_VOL < AREA_AVG_CALC_VOL And RETAIL_LOC_VOL < AREA_AVG_LOC_VOL Then
                    BD.QueryUpdate("update AREAS set Color='" & ColorTranslator.ToHtml(Color.Blue) & "' where OUTL_ID=" & OUTL_ID)
                End If
                End If

            End If

            GetSelectedNodesClassification(i.Nodes)
        Next
    End Sub
    Private Sub QuadListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadListToolStripMenuItem.Click
        Dim qa As New frm_Quad_Rank_List
        With qa

            ' Opens the rank list for Active_TACTIC_ID, not for the clicked area.
            .ini(Active_TACTIC_ID, "", _myBCGmap)
            .Show()
        End With

    End Sub

    Private Sub SmartQuadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SmartQuadToolStripMenuItem.Click
        Dim smart_quad = New Frm_Smart_Quad2()
        AREA_ID = Clicked_Polygon_Node
        With smart_quad
            .Quadini(3, AREA_ID, 0)
            .iniMap(_myBCGmap)
            .Show()
        End With
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles TS_Refresh.Click

        ' Rebuilds the tree from the database while keeping the expanded groups open.
        loading()
    End Sub

    Private Sub CenterAreaInMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CenterAreaInMapToolStripMenuItem.Click

        ' Averages every stored vertex; in a closed ring the first point is counted twice, e.g.
        ' (0,0),(0,2),(2,2),(0,0) gives (0.5,1).
        Dim current_Area As DataTable = BD.QueryView("select Lat, Lon From AREAS_COORDINATES " &
                                                          " where Area_ID = " & Clicked_Polygon_Node)

        Dim center_Lat, center_Lon As New Single

        center_Lat = 0
        center_Lon = 0
        For Each Area_row As DataRow In current_Area.Rows

            center_Lat += Area_row.Item("lat")
            center_Lon += Area_row.Item("lon")
        Next

        center_Lat /= current_Area.Rows.Count
        center_Lon /= current_Area.Rows.Count

        _myBCGmap.Position = New PointLatLng(center_Lat, center_Lon)

    End Sub
End Class
