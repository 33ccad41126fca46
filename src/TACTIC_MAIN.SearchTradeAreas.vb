' Handlers for the tactic tree's toolbar and menus on the main form, plus a three-step routine
' that builds a trade-area polygon around a tactic's single site. Tactic nodes sit at level 4 of
' MultiColumnTreeView1, and their Tag holds the tactic ID; most handlers read that tag, then open
' a form or run SQL through BD. CreateAreaTopPercent picks the outlets whose sales differences
' cover a chosen share of the tactic's total loss. Setareas then surrounds each chosen location
' with a small square of points and takes their convex hull. SavePoly writes the resulting area,
' its ordered coordinates and a spatial Bounds polygon to the AREAS tables. Every area query
' filters ref_prod on Active_Product, so that value must already point at the right product.
Imports System.Data.SqlClient
Imports GMap.NET
Imports MySql.Data.MySqlClient
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports Syncfusion.Drawing
Imports System.Drawing.Drawing2D
Imports System.Runtime.CompilerServices
Imports Newtonsoft.Json
Imports GMap.NET.MapProviders
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Stores the selected node's tag as the active tactic and shows its TACTIC_DESC in the main
    ''' form's status text before redrawing markers. With no selection, or no TACTIC row for the ID,
    ''' the exception is shown in a message box.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles TSBtn_Visualize.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Local_Active_TACTIC_ID = MultiColumnTreeView1.SelectedNode.Tag
            _mymainForm.TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC.TACTIC_DESC From(TACTIC) Where TACTIC.TACTIC_ID=" & Local_Active_TACTIC_ID.ToString).Rows(0).Item(0).ToString
            Visualize_Markers(Active_Product, _tbAutoComplete, _combEds, _imagelist, "", Local_Active_TACTIC_ID)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The delete asks for confirmation, but resetting RAN to 0 and reloading the tree by date run
    ''' after the prompt whatever the answer is.
    ''' </summary>
    Private Sub TSM_Delete_OUTL_Click(sender As Object, e As EventArgs) Handles TSM_Delete_OUTL.Click

        Try
            Me.Cursor = Cursors.WaitCursor

            If MessageBox.Show(Me, "Are you sure you want to delete this outlet?  This action cannot be undone... ",
                               "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Try

                    ' The outlet is identified by Local_Estacion and the tactic by
                    ' Local_Active_TACTIC_ID. The inner Try reports a failed delete with the full
                    ' exception text and still lets the RAN reset run.
                    BD.QueryUpdate("Delete from OUTL_TAC Where (OUTL_ID=" & Local_Estacion & ") AND (TACTIC_ID=" & Local_Active_TACTIC_ID & ");")

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End If
            BD.QueryUpdate("Update TACTIC set RAN=0 where Tactic_ID=" & Local_Active_TACTIC_ID)
            Load_TREE("TACTIC_DATE")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The guard checks the selected node, but the form receives Local_Active_TACTIC_ID, the value
    ''' last set by the Visualize button, not the node's tag.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        End If
        Try
            Dim _frmquadrank As New frm_Quad_Rank_List
            With _frmquadrank
                .ini(Local_Active_TACTIC_ID, "", _myBCGmap)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A missing selection throws inside the Try and is reported as a message. Only level-4 nodes
    ''' carry a tactic ID in their Tag.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            If MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then
                MsgBox("Must select a tactic node")
                Exit Sub
            End If
            If MultiColumnTreeView1.SelectedNode.Level <> 4 Then
                MsgBox("Must select a tactic node")
                Exit Sub
            End If
            Dim frP As New frm_TACTIC_SYNFUSION
            With frP
                ._INI(_myBCGmap, MultiColumnTreeView1.SelectedNode.Tag, 255, _imagelist)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same guards as the previous button: a non-empty tag and level 4, the tactic level.
    ''' </summary>
    Private Sub ToolStripButton2_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then
                MsgBox("Must select a tactic node")
                Exit Sub
            End If
            If MultiColumnTreeView1.SelectedNode.Level <> 4 Then
                MsgBox("Must select a tactic node")
                Exit Sub
            End If
            Dim FR As New Frm_TACTIC_SHARES
            With FR
                .INI(_myBCGmap, MultiColumnTreeView1.SelectedNode.Tag, 255, _imagelist)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the tree ordered by the TACTIC_DATE column.
    ''' </summary>
    Private Sub DateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateToolStripMenuItem.Click
        Load_TREE("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Rebuilds the tree ordered by the TACTIC_DESC column.
    ''' </summary>
    Private Sub NameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NameToolStripMenuItem.Click
        Load_TREE("TACTIC_DESC")
    End Sub
    ''' <summary>
    ''' Collapses depth-first, so every descendant is collapsed before the node itself.
    ''' </summary>
    Private Sub CollapseNode(ByVal node As TreeNodeAdv)
        For Each t As TreeNodeAdv In node.Nodes
            CollapseNode(t)
        Next
        node.Expanded = False
    End Sub
    ''' <summary>
    ''' Clears and shows the search box. DoEvents lets it repaint straight away, before the handler
    ''' returns.
    ''' </summary>
    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchToolStripMenuItem.Click
        SearchTextBox1.Text = ""
        SearchTextBox1.Visible = True
        StatusStripPanelItem1.Visible = True
        SearchTextBox1.BackColor = Color.LightBlue
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Both loops reach nodes four indexes deep. The first loop restores visibility hidden by an
    ''' earlier search, but only under the first top-level node. The second loop tests nodes under
    ''' every top-level node with a case-insensitive substring match; for example, "cola" matches
    ''' "Coca-Cola".
    ''' </summary>
    Private Sub SearchTextBox1_TextChanged(sender As Object, e As EventArgs) Handles Search_TS_BTN.Click
        MultiColumnTreeView1.BeginUpdate()
        Try


            Dim MyNode As TreeNodeAdv
            For m = 0 To MultiColumnTreeView1.Nodes(0).Nodes.Count - 1
                For x As Integer = 0 To MultiColumnTreeView1.Nodes(0).Nodes(m).Nodes.Count - 1
                    For y = 0 To MultiColumnTreeView1.Nodes(0).Nodes(m).Nodes(x).Nodes.Count - 1
                        If MultiColumnTreeView1.Nodes(0).Nodes(m).Nodes(x).Nodes(y).Visible = False Then MultiColumnTreeView1.Nodes(0).Nodes(m).Nodes(x).Nodes(y).Visible = True

                    Next
                Next
            Next

            For m = 0 To MultiColumnTreeView1.Nodes.Count - 1
                For x As Integer = 0 To MultiColumnTreeView1.Nodes(m).Nodes.Count - 1
                    For y = 0 To MultiColumnTreeView1.Nodes(m).Nodes(x).Nodes.Count - 1
                        For z = 0 To MultiColumnTreeView1.Nodes(m).Nodes(x).Nodes(y).Nodes.Count - 1
                            Dim patternString As String = "*" & SearchTextBox1.Text & "*"
                            MyNode = MultiColumnTreeView1.Nodes(m).Nodes(x).Nodes(y).Nodes(z)
                            ' Empty search text matches every node, because Contains("") is True,
                            ' so all nodes are highlighted and none are hidden.
                            If MyNode.Text.ToUpper.Contains(SearchTextBox1.Text.ToUpper) Then
                                MyNode.NodeStyle.Background = New BrushInfo(Color.FromArgb(192, 192, 0))
                                ' Expands the parent and grandparent so a match at depth four is
                                ' visible without expanding the whole tree.
                                MyNode.Parent.Expand()
                                MyNode.Parent.Parent.Expand()

                            Else
                                ' Non-matching nodes are collapsed and hidden, not removed, so the
                                ' next search can reveal them again.
                                MyNode.CollapseAll()
                                MyNode.Visible = False
                            End If
                        Next
                    Next
                Next

            Next
            MultiColumnTreeView1.EndUpdate()
            Me.MultiColumnTreeView1.Refresh()

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Clears the RUNNNG_TACTIC flag on every SETTINGS row; the statement has no WHERE clause.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        BD.QueryUpdate("Update SETTINGS set RUNNNG_TACTIC=0;")
    End Sub

    Private Sub TS_btn_Compare_Tacticss_Click(sender As Object, e As EventArgs) Handles TS_btn_Compare_Tacticss.Click

        Dim _frmcomptactics As New frmCompare2tactics
        With _frmcomptactics
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Only level-4 nodes with a non-empty tag are accepted as tactics.
    ''' </summary>
    Private Sub ToolStripButton4_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        End If
        If MultiColumnTreeView1.SelectedNode.Level <> 4 Then
            MsgBox("Must select a tactic node")
            Exit Sub

        End If
        Try
            Dim myTactic_id As Integer = MultiColumnTreeView1.SelectedNode.Tag
            ' The text is only checked to be numeric. Passing it to the Integer parameter converts
            ' it with rounding, so "75.5" becomes 76.
            Dim val As String = InputBox("Select the % to represent outlet's trade area")
            If Not IsNumeric(val) Then
                MsgBox("Please enter a number between 50 and 100...")
                Exit Sub
            End If
            CreateAreaTopPercent(myTactic_id, val, False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Exactly one outlet row in OUTL_TAC is required; zero rows also gives the "more than one
    ''' site" message and exits. With percent = 100, every outlet with a non-zero diff is used.
    ''' Otherwise the outlets are counted down from the largest change until their absolute diffs
    ''' reach percent of the total loss.
    ''' </summary>
    Public Sub CreateAreaTopPercent(ByVal TACTIC_ID As Integer, ByVal percent As Integer, ByVal isMultiple As Boolean)

        Dim OutlQuery As String
        Dim myOUTLtacConvex As Integer
        Dim myOUTLtac_id As DataTable

        myOUTLtac_id = BD.QueryView("Select outl_id from(OUTL_TAC) Where Tactic_ID=" & TACTIC_ID)
        If myOUTLtac_id.Rows.Count <> 1 Then
            MsgBox("There is more than one site. This procedure assume only one site per tactic...")
            Exit Sub
        Else
            myOUTLtacConvex = CInt(myOUTLtac_id.Rows.Item(0).Item(0))
            OutlQuery = ""
            ' ----- chequear los  con sales<>0-----
            If percent = 100 Then  ' this mean we select all the site trade areas

                OutlQuery = "Select LATY_NUM, LONX_NUM, outl_id   From VVSR_TAC  Where(TACTIC_ID = " & TACTIC_ID & ") And ref_prod=" & Active_Product & " And ABS(diff) > 0  Order by  abs(diff) desc"
            Else

                ' tsn is the sum of only the negative diffs, which is the total loss across the
                ' tactic's outlets for the active product.
                Dim tsn As Single = CSng(Class1.NZ(BD.QueryView("select sum(diff)  From VVSR_TAC  Where(TACTIC_ID =" & TACTIC_ID & ") and ref_prod=" & Active_Product & " And diff < 0 ;").Rows.Item(0).Item(0), 0))
                ' The candidates exclude the site itself and any change smaller than 400 in
                ' absolute value, sorted from largest to smallest.
                Dim deltasales As DataTable = BD.QueryView("Select diff   From VVSR_TAC  Where(TACTIC_ID = " & TACTIC_ID & ") And ref_prod = " & Active_Product & " And outl_id <> " & myOUTLtacConvex & " And ABS(diff) >= 400  Order by  ABS(diff) desc")
                Dim laSumaCondition As Single = 0
                Dim n As Integer = 0

                ' n counts the rows taken. For example, tsn = -1000, percent = 80 and diffs 500,
                ' 300, 250 give running sums 500 and then 800, which reaches 800, so n = 2. If the
                ' target is never reached, n ends as the number of candidates.
                While Not n > deltasales.Rows.Count - 1

                    ' Positive diffs add their absolute value too, although tsn counts only
                    ' negative ones.
                    laSumaCondition += Math.Abs(deltasales.Rows(n).Item(0))

                    If laSumaCondition >= Math.Abs(tsn) * (percent / 100) Then
                        n += 1
                        Exit While
                    End If
                    n += 1
                End While
                ' With no loss at all, n becomes 0, so the final query returns a single row.
                If tsn = 0 Then
                    n = 0
                End If
                ' The final query drops the site and the 400 filters and ranks all outlets by
                ' abs(diff). In the example above, LIMIT 3 keeps the top three rows, which may
                ' include the site itself.
                OutlQuery = "Select LATY_NUM, LONX_NUM, outl_id   From VVSR_TAC  Where(TACTIC_ID = " & TACTIC_ID & ") And ref_prod=" & Active_Product & "   Order by  abs(diff) desc limit " & n + 1
            End If
            Setareas(OutlQuery, myOUTLtacConvex, isMultiple, TACTIC_ID)
        End If
    End Sub
    ''' <summary>
    ''' The query must return latitude and longitude as its first two columns, because new rows are
    ''' filled by index 0 and 1. Added rows leave outl_id empty.
    ''' </summary>
    Public Sub Setareas(ByVal query As String, ByVal myOUTLtacConvex As Integer, ByVal isMultiple As Boolean, ByVal tacticID As Integer)
        Dim outletdata As DataTable
        Dim itinerary As DataTable
        Dim newRow As DataRow
        Dim flagficha As Boolean
        Dim poly As List(Of PointLatLng)
        flagficha = False

        ' An empty result takes the Else branch, which builds the area from the site's own square
        ' alone.
        itinerary = BD.QueryView(query)
        If itinerary.Rows.Count > 0 Then


            ' OUTL is tried first, then the tactic's own OUTL_TAC row. If neither holds the
            ' outlet, Rows(0) below throws.
            outletdata = BD.QueryView("Select laty_num, lonx_num , outl_name from OUTL where outl_id=" & myOUTLtacConvex)
            If outletdata.Rows.Count = 0 Then
                outletdata = BD.QueryView("Select laty_num, lonx_num , outl_name from OUTL_TAC where tactic_Id= " & tacticID & " And outl_id=" & myOUTLtacConvex)
            End If

            ' The For bound is evaluated once, so the four corner rows appended inside the loop
            ' are not themselves expanded again.
            For i = 0 To itinerary.Rows.Count - 1
                ' flagficha records whether the site was among the returned outlets, so its square
                ' is not added twice.
                If itinerary.Rows(i).Item("outl_id") = myOUTLtacConvex Then
                    flagficha = True

                End If
                newRow = itinerary.NewRow
                ' Each point gets four corners 0.0005 degrees away on both axes, a square about
                ' 0.001 degrees wide, so even one or two outlets give the hull a real area.
                newRow.Item(0) = itinerary.Rows(i).Item("lATY_NUM") - 0.0005
                newRow.Item(1) = itinerary.Rows(i).Item("LONX_NUM") - 0.0005

                itinerary.Rows.Add(newRow)

                newRow = itinerary.NewRow
                newRow.Item(0) = itinerary.Rows(i).Item("lATY_NUM") + 0.0005
                newRow.Item(1) = itinerary.Rows(i).Item("LONX_NUM") + 0.0005
                itinerary.Rows.Add(newRow)

                newRow = itinerary.NewRow
                newRow.Item(0) = itinerary.Rows(i).Item("lATY_NUM") - 0.0005
                newRow.Item(1) = itinerary.Rows(i).Item("LONX_NUM") + 0.0005
                itinerary.Rows.Add(newRow)

                newRow = itinerary.NewRow
                newRow.Item(0) = itinerary.Rows(i).Item("lATY_NUM") + 0.0005
                newRow.Item(1) = itinerary.Rows(i).Item("LONX_NUM") - 0.0005
                itinerary.Rows.Add(newRow)

            Next
            ' Ensures the site's own location always lies inside the trade area, even if it was
            ' not among the selected outlets.
            If flagficha = False Then
                newRow = itinerary.NewRow
                newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM") - 0.0005
                newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM") - 0.0005
                itinerary.Rows.Add(newRow)

                newRow = itinerary.NewRow
                newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM") + 0.0005
                newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM") + 0.0005
                itinerary.Rows.Add(newRow)

                newRow = itinerary.NewRow
                newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM") - 0.0005
                newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM") + 0.0005
                itinerary.Rows.Add(newRow)

                newRow = itinerary.NewRow
                newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM") + 0.0005
                newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM") - 0.0005
                itinerary.Rows.Add(newRow)

            End If


            If itinerary.Rows.Count > 0 Then
                ' Appends the site's exact position when the first and last rows differ in both
                ' latitude and longitude. Because the last row is normally a corner offset, this
                ' usually adds the point.
                If itinerary.Rows(0).Item("LATY_NUM") <> itinerary.Rows(itinerary.Rows.Count - 1).Item("LATY_NUM") And itinerary.Rows(0).Item("LONX_NUM") <> itinerary.Rows(itinerary.Rows.Count - 1).Item("LONX_NUM") Then
                    newRow = itinerary.NewRow
                    newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM")
                    newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM")
                    itinerary.Rows.Add(newRow)
                End If

            End If
            ' The hull turns the scattered points into one outline. Its point order is what
            ' SavePoly stores as seqNum.
            poly = Utilities.Create__ConvexHull(itinerary, isMultiple)
            SavePoly(myOUTLtacConvex, poly, isMultiple, outletdata.Rows(0).Item("outl_name"), tacticID)
        Else
            outletdata = BD.QueryView("Select laty_num, lonx_num , outl_name from OUTL where outl_id=" & myOUTLtacConvex)
            If outletdata.Rows.Count = 0 Then
                outletdata = BD.QueryView("Select laty_num, lonx_num , outl_name from OUTL_TAC where tactic_Id= " & tacticID & " And outl_id=" & myOUTLtacConvex)
            End If
            newRow = itinerary.NewRow
            newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM") - 0.0005
            newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM") - 0.0005
            itinerary.Rows.Add(newRow)
            newRow = itinerary.NewRow
            newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM") + 0.0005
            newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM") + 0.0005
            itinerary.Rows.Add(newRow)
            newRow = itinerary.NewRow
            newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM") - 0.0005
            newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM") + 0.0005
            itinerary.Rows.Add(newRow)
            newRow = itinerary.NewRow
            newRow.Item(0) = outletdata.Rows(0).Item("lATY_NUM") + 0.0005
            newRow.Item(1) = outletdata.Rows(0).Item("LONX_NUM") - 0.0005
            itinerary.Rows.Add(newRow)

            poly = Utilities.Create__ConvexHull(itinerary, isMultiple)
            SavePoly(myOUTLtacConvex, poly, isMultiple, outletdata.Rows(0).Item("outl_name"), tacticID)

        End If


    End Sub
    ''' <summary>
    ''' The next ID is one above the current maximum AREA_ID. An existing area for the outlet keeps
    ''' its own ID instead. isMultiple skips both the overwrite prompt and the final message, so
    ''' batch runs are not interrupted for each area.
    ''' </summary>
    Public Sub SavePoly(ByVal inputOutl_ID As String, ByVal poly As List(Of PointLatLng), ByVal isMultiple As Boolean, ByVal outl_name As String, ByVal tacticID As Integer)

        Dim datos As DataTable
        Dim nextku As Integer
        Dim zona As String
        Dim answer As MsgBoxResult


        If inputOutl_ID.Length = 0 Then
            Exit Sub
        End If
        datos = BD.QueryView("Select max(AREA_ID) from AREAS")
        nextku = Class1.NZ(datos.Rows.Item(0).Item(0), 0)
        nextku += 1
        ' test if the Area already exist... then just update the points...
        If BD.QueryView("Select count(*) from AREAS where OUTL_ID=" & inputOutl_ID).Rows.Item(0).Item(0) > 0 Then
            If isMultiple = True Then

                nextku = BD.QueryView("Select AREA_ID from AREAS where OUTL_ID=" & inputOutl_ID).Rows.Item(0).Item(0)

                ' Old coordinates and AREAS_OUTL links are deleted before the new points are
                ' inserted, so the coordinate sequence restarts at 1. Apostrophes are doubled in
                ' Client_Name1 and replaced by a backtick in outl_name to keep the SQL literals
                ' intact.
                BD.QueryUpdate("update AREAS Set LEVEL2='" & Replace(Client_Name1, "'", "''") & "',LEVEL1='Trade Areas',tactic_id=" & tacticID & " ,  Area_Name='" & inputOutl_ID & "/" & outl_name.Replace("'", "`") & "' where Area_ID=" & nextku)
                BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID=" & nextku)
                BD.QueryDelete("delete from AREAS_OUTL where Area_ID=" & nextku)
            Else
                answer = MsgBox("This area asociate to this ID already exist, do you want to override this area? ", vbYesNo + vbDefaultButton2, " Notification ")
                If answer = vbYes Then
                    nextku = BD.QueryView("select AREA_ID from AREAS where OUTL_ID=" & inputOutl_ID).Rows.Item(0).Item(0)
                    BD.QueryUpdate("update AREAS Set LEVEL2='" & Replace(Client_Name1, "'", "''") & "',LEVEL1='Trade Areas',tactic_id=" & tacticID & " ,  Area_Name='" & inputOutl_ID & "/" & outl_name.Replace("'", "`") & "' where Area_ID=" & nextku)
                    BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID=" & nextku)

                    BD.QueryDelete("delete from AREAS_OUTL where Area_ID=" & nextku)
                Else
                    ' Answering No leaves the existing area, its coordinates and its links
                    ' untouched.
                    Exit Sub
                End If
            End If

        Else

            zona = inputOutl_ID & "/" & outl_name.Replace("'", "`")


            BD.QueryInsert("insert into AREAS(AREA_ID, OUTL_ID,Deletable, Area_Name,LEVEL1,LEVEL2, TACTIC_ID) values (" & nextku & "," & inputOutl_ID & ",1,'" & zona & "','Trade Areas','" & Replace(Client_Name1, "'", "''") & "'," & tacticID & ")")

        End If


        Dim seq As Integer = 1
        For Each p In poly
            ' InvariantCulture keeps the decimal point as '.', so the SQL stays valid under
            ' locales that use a comma. Points are stored in hull order starting at seqNum 1.
            BD.QueryInsert("insert into AREAS_COORDINATES(seqNum, lat,lon,Area_ID) values (" & seq & "," & p.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & p.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & nextku & ")")
            seq += 1
        Next


        Dim Query As String
        ' MySQL joins the "lat lon" pairs in seqNum order into a WKT POLYGON and stores it in
        ' Bounds, with latitude written first. group_concat_max_len is raised so that long point
        ' lists are not cut short.
        Query = "SET group_concat_max_len=4294967295;  " & "SET @ID=" & nextku & "; Update AREAS  Set Bounds=( Select   ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY SeqNum) ,'))' ) )  From(AREAS_COORDINATES)  Where(AREA_ID = @ID)  Group by  AREAS_COORDINATES.AREA_ID)  where AREA_ID=@ID;"
        BD.ExecuteQuerytAlter(Query)

        If Not isMultiple Then
            MsgBox("Finished")
        End If

    End Sub
End Class
