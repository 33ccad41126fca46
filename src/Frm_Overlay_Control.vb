' Lists the map control's overlays in a grid so the user can show or hide them, clear their
' markers or polygons, and add extra marker layers read from the LAYERS and LAYERS_DATA tables.
' ini_ must hand over the map before the form loads, because Load builds the grid columns and then
' calls Load_Grid, which walks myBCGmap.Overlays. Each grid row is tied to its overlay by the
' overlay's index, kept in hidden column 5, and the handlers use it to reach the overlay. The
' loading flag is shared by every method that writes grid cells, so that CellValueChanged only
' acts on edits made by the user. Column positions are fixed by the order Load adds them: 0 name,
' 1 kind, 2 visible checkbox, 3 Clear button, 4 item count, 5 overlay index.
Imports GMap.NET.WindowsForms


Public Class Frm_Overlay_Control

    ''' <summary>
    ''' Map whose Overlays collection every method reads. Grid rows store positions in that
    ''' collection, so those positions stay correct only while its order is unchanged.
    ''' </summary>
    Dim myBCGmap As GMapControl
    ''' <summary>
    ''' Relative folder, resolved against the process's current directory. It is the second place
    ''' searched for layer logos, and it holds the fallback marker images.
    ''' </summary>
    Dim Resources_Dir As String = "Resources" & IO.Path.DirectorySeparatorChar
    ''' <summary>
    ''' Stays True until Load has built the columns, filled the grid and read the custom layers. It
    ''' is cleared at the end of Load, and set again briefly while code fills grid rows.
    ''' </summary>
    Dim loading As Boolean = True

    ''' <summary>
    ''' Only stores the map. It must run before the form is shown, since Load reaches myBCGmap
    ''' through Load_Grid. _MainForm is not read here.
    ''' </summary>
    Public Sub ini_(mymap As GMapControl, ByRef _MainForm As Form)
        myBCGmap = mymap
    End Sub

    ''' <summary>
    ''' Builds the columns in a fixed order, because the other handlers address cells by position
    ''' (Cells(2), Cells(4), Cells(5)). It then fills the rows and the layer combo while loading is
    ''' still True.
    ''' </summary>
    Private Sub Frm_Layer_Control_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_SKIN.DORVANEX_background(Me, "")
        Me.Text = "LAYER CONTROL"
        Me.MaximizeBox = False
        DataGridView1.Rows.Clear()
        DataGridView1.AutoGenerateColumns = False


        ' Column 0 holds the display name: the overlay Id, or a label for the outlets overlay.
        Dim col As New DataGridViewTextBoxColumn
        With col
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Name = "Layer Name"
            .ReadOnly = False
        End With
        DataGridView1.Columns.Add(col)

        ' Column 1 holds "Markers" or "Polygons". CellContentClick reads this text to decide which
        ' collection to clear.
        col = New DataGridViewTextBoxColumn
        With col
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .DataPropertyName = "Visible"
            .HeaderText = "Layer Geography"
            .Name = "SubLayer"
            .ReadOnly = False
        End With
        DataGridView1.Columns.Add(col)


        ' Column 2 is the visibility checkbox. Load_Grid writes the overlay's Boolean visibility
        ' into it, and CellValueChanged copies the cell value back onto the overlay.
        Dim checkboxColumn As New DataGridViewCheckBoxColumn
        With checkboxColumn
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .ThreeState = False
            .TrueValue = 1
            .FalseValue = 0
            .DataPropertyName = "Visible"
            .HeaderText = "Visible"
            .Name = "Selected_Item"     'Name of the checkbox  
            .ReadOnly = False
        End With
        Try
            DataGridView1.Columns.Add(checkboxColumn)

        Catch ex As Exception

        End Try


        ' DisplayIndex only moves the checkbox to the left on screen. Code still reaches it as
        ' Cells(2), because cell indexes follow the Columns collection order, not the display
        ' order.
        DataGridView1.Columns("Selected_Item").DisplayIndex = 0
        DataGridView1.Columns("Selected_Item").Width = 20
        DataGridView1.ReadOnly = False

        ' Column 3: each row shows a "Clear" button, because UseColumnTextForButtonValue draws the
        ' column Text in every cell. Clicks arrive in CellContentClick.
        Dim column2 = New DataGridViewButtonColumn
        column2.UseColumnTextForButtonValue = True
        column2.HeaderText = ""
        column2.Text = "Clear"
        column2.Name = "btnClickMe"
        DataGridView1.Columns.Add(column2)

        ' Column 4 holds the number of markers or polygons in the row's overlay. Clearing only
        ' happens when this is above zero.
        Dim col2 = New DataGridViewTextBoxColumn
        col2.HeaderText = "# Items"
        col2.Name = "N_items"
        DataGridView1.Columns.Add(col2)

        ' Hidden column 5 holds the overlay's position in myBCGmap.Overlays. It links each row to
        ' the overlay it controls.
        Dim ov_code As New DataGridViewTextBoxColumn
        With ov_code
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .HeaderText = "Overlay Code"
            .Name = "Overlay_Code"
            .ReadOnly = False
            .Visible = False
        End With
        DataGridView1.Columns.Add(ov_code)


        ' Runs while loading is still True, so the visibility values written into column 2 do not
        ' feed back into the overlays.
        Load_Grid()
        Dim dtx As DataTable = Nothing


        Dim dta As DataTable
        ' Checks that the LAYERS table exists before querying it. Without it the combo stays
        ' empty. Only the name (column 1) goes into the combo, and the LAYER_ID is looked up again
        ' by name when an item is picked.
        dta = BD.QueryView("SHOW TABLES LIKE 'LAYERS';")
        If dta.Rows.Count > 0 Then
            dtx = BD.queryDataTable("Select LAYER_ID, Name from LAYERS;")
            If dtx.Rows.Count > 0 Then
                For i = 0 To dtx.Rows.Count - 1
                    TS_cbo_Layers.ComboBox.Items.Add(dtx.Rows(i)(1))
                Next
            End If

        End If

        ' From this point on, checkbox changes made by the user are applied to the overlays.
        loading = False
    End Sub

    ''' <summary>
    ''' Rebuilds all rows from the current overlays. Rows are appended after the grid is cleared, so
    ''' Loaded always equals the index of the row just added. wasLoading keeps the flag True when
    ''' this is called from Load.
    ''' </summary>
    Private Sub Load_Grid()
        Dim Loaded As Integer = 0
        Dim wasLoading As Boolean = loading
        loading = True
        ' Rows.Count is never negative, so the grid is cleared on every call.
        If DataGridView1.Rows.Count >= 0 Then DataGridView1.Rows.Clear()

        Dim tempname As String = "Oulets"
        ' In VB, And binds tighter than Or, so this reads Model = "JPCST" Or (Model = "LAGAS" And
        ' Active_Product = 3). For example, Model "LAGAS" with product 2 keeps the default label.
        If Model = "JPCST" Or Model = "LAGAS" And Active_Product = 3 Then
            tempname = "Stores"

        End If

        ' The first matching branch wins. An overlay with 3 markers and 5 polygons is listed as
        ' Markers with count 3. The traffic and demographics overlays get a row even when empty,
        ' so they can be switched on and filled. Empty overlays with other Ids get no row.
        For i As Integer = 0 To myBCGmap.Overlays.Count - 1
            ' The outlets overlay is always listed and shown under the label chosen above, not
            ' under its Id.
            If myBCGmap.Overlays(i).Id = "outlets" Then
                DataGridView1.Rows.Add()
                DataGridView1.Rows(Loaded).Cells(0).Value = tempname
                DataGridView1.Rows(Loaded).Cells(1).Value = "Markers"
                DataGridView1.Rows(Loaded).Cells(2).Value = myBCGmap.Overlays(i).IsVisibile
                DataGridView1.Rows(Loaded).Cells(4).Value = myBCGmap.Overlays(i).Markers.Count
                DataGridView1.Rows(Loaded).Cells(5).Value = i  'Property Overlay
                Loaded += 1
            ElseIf myBCGmap.Overlays(i).Markers.Count > 0 Or myBCGmap.Overlays(i).Id = "traffic" Or myBCGmap.Overlays(i).Id = "demographics" Then
                DataGridView1.Rows.Add()
                DataGridView1.Rows(Loaded).Cells(0).Value = myBCGmap.Overlays(i).Id
                DataGridView1.Rows(Loaded).Cells(1).Value = "Markers"
                DataGridView1.Rows(Loaded).Cells(2).Value = myBCGmap.Overlays(i).IsVisibile
                DataGridView1.Rows(Loaded).Cells(4).Value = myBCGmap.Overlays(i).Markers.Count
                DataGridView1.Rows(Loaded).Cells(5).Value = i  'Property Overlay
                Loaded += 1
            ElseIf myBCGmap.Overlays(i).Polygons.Count > 0 Then
                DataGridView1.Rows.Add()
                DataGridView1.Rows(Loaded).Cells(0).Value = myBCGmap.Overlays(i).Id
                DataGridView1.Rows(Loaded).Cells(1).Value = "Polygons"
                DataGridView1.Rows(Loaded).Cells(2).Value = myBCGmap.Overlays(i).IsVisibile
                DataGridView1.Rows(Loaded).Cells(4).Value = myBCGmap.Overlays(i).Polygons.Count
                DataGridView1.Rows(Loaded).Cells(5).Value = i  'Property Overlay
                Loaded += 1
            ElseIf myBCGmap.Overlays(i).Id = "TMP_LAYER_Overlay" Then
                DataGridView1.Rows.Add()
                DataGridView1.Rows(Loaded).Cells(0).Value = myBCGmap.Overlays(i).Id
                DataGridView1.Rows(Loaded).Cells(1).Value = "Markers"
                DataGridView1.Rows(Loaded).Cells(2).Value = myBCGmap.Overlays(i).IsVisibile
                DataGridView1.Rows(Loaded).Cells(4).Value = myBCGmap.Overlays(i).Polygons.Count
                DataGridView1.Rows(Loaded).Cells(5).Value = i  'Property Overlay
                Loaded += 1
            End If
        Next
        ' Resizes the grid and the form to fit the rows just added.
        adjust_grid()
        loading = wasLoading
    End Sub

    ''' <summary>
    ''' Sizes the grid to its columns and the form to its rows. For example, with 4 rows of 22
    ''' pixels, a 25-pixel tool strip and a 23-pixel header, the height is 88 + 25 + 46 + 5 = 164.
    ''' </summary>
    Private Sub adjust_grid()
        With DataGridView1
            .Width = .Columns.GetColumnsWidth(DataGridViewElementStates.None)
            .AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(211, 222, 229))
            ' With no placeholder row for new entries, Rows.Count counts only real overlay rows.
            ' Both the height formula and the handlers that index rows rely on that.
            .AllowUserToAddRows = False
            Me.Height = .Rows.Count * .RowTemplate.Height + ToolStrip1.Height + (.ColumnHeadersHeight * 2) + 5
            ' Commits any pending cell edit so the grid shows the freshly written values.
            .EndEdit()
        End With
    End Sub

    ''' <summary>
    ''' Turns every checked grid row into an image marker on a TMP_LAYER overlay and draws a square
    ''' theme at the same point. The rows must carry LATY_NUM, LONX_NUM, OUTL_NAME and OUTL_ID
    ''' cells. A missing one throws, and the Catch below reports it.
    ''' </summary>
    Private Sub create_layer()
        Try
            '-----------------------
            ' Layer Update or Create?
            '
            ' Check Layer_Data - If the data has a POI
            '
            Dim Layer_Datas As DataTable
            Layer_Datas = BD.queryDataTable("Select * from LAYERS_DATA;")
            Dim BrandIndex As Integer = 0, My_DataIndex As Integer = 0
            ' Finds the first column whose upper-cased name is one of the brand names. BrandIndex
            ' stays 0 when none matches, and later checks treat 0 as "not found", so a matching
            ' column at index 0 is also treated as absent.
            For i As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(i).Name.ToUpper = "MARCA" Or DataGridView1.Columns(i).Name.ToUpper = "BRAND" Or DataGridView1.Columns(i).Name.ToUpper = "P1_BR_NAME" Or DataGridView1.Columns(i).Name.ToUpper = "BR_NAME" Then
                    BrandIndex = i
                    Exit For
                End If
            Next

            ' Same search for the column whose text goes into the marker Tag. 0 again means none
            ' was found.
            For i As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(i).Name.ToUpper = "DATA" Or DataGridView1.Columns(i).Name.ToUpper = "VARIABLES" Then
                    My_DataIndex = i
                    Exit For
                End If
            Next

            '----------------------------------
            Dim imageblue As Bitmap = TryCast(Image.FromFile(Logos_Dir & "blue.png"), Bitmap)
            ' The stock colour icons are loaded once and shared by every marker made in this call.
            ' A missing file makes Image.FromFile throw, which ends the method in the Catch before
            ' any marker is added.
            Dim imagegray As Bitmap = TryCast(Image.FromFile(Logos_Dir & "gray_small.png"), Bitmap)
            Dim imagegreen As Bitmap = TryCast(Image.FromFile(Logos_Dir & "green.png"), Bitmap)
            Dim imageyellow As Bitmap = TryCast(Image.FromFile(Logos_Dir & "yellow.png"), Bitmap)
            Dim imageorange As Bitmap = TryCast(Image.FromFile(Logos_Dir & "orange.png"), Bitmap)
            Dim imagered As Bitmap = TryCast(Image.FromFile(Logos_Dir & "red.png"), Bitmap)
            Dim imageblack As Bitmap = TryCast(Image.FromFile(Logos_Dir & "black_small.png"), Bitmap)

            ' Slots 1 to 4 record which numbered temporary overlays were seen while searching for
            ' an empty one.
            Dim Next_Number(4) As Boolean
            Dim Overlay As Object
            Dim New_Overlay As Boolean = 0
            ' Picks the first temporary overlay that has no markers; Overlay keeps its index. For
            ' example, if TMP_LAYER_2 at index 3 holds 4 markers and TMP_LAYER_3 at index 4 is
            ' empty, Overlay becomes 4.
            For i As Integer = 0 To myBCGmap.Overlays.Count - 1
                If myBCGmap.Overlays(i).Id = "TMP_Layer_1" And myBCGmap.Overlays(i).Markers.Count = 0 Then
                    Overlay = i
                    Next_Number(1) = 1
                    If myBCGmap.Overlays(i).Markers.Count = 0 Then
                        New_Overlay = 1
                        Overlay = i
                        Exit For
                    End If
                ElseIf myBCGmap.Overlays(i).Id = "TMP_LAYER_2" Then
                    Next_Number(2) = 1
                    If myBCGmap.Overlays(i).Markers.Count = 0 Then
                        New_Overlay = 1
                        Overlay = i
                        Exit For
                    End If
                ElseIf myBCGmap.Overlays(i).Id = "TMP_LAYER_3" Then
                    Next_Number(3) = 1
                    If myBCGmap.Overlays(i).Markers.Count = 0 Then
                        New_Overlay = 1
                        Overlay = i
                        Exit For
                    End If
                ElseIf myBCGmap.Overlays(i).Id = "TMP_LAYER_4" Then
                    Next_Number(4) = 1
                    If myBCGmap.Overlays(i).Markers.Count = 0 Then
                        New_Overlay = 1
                        Overlay = i
                        Exit For
                    End If
                End If
            Next
            Dim Tmp_layer As String = ""
            Dim I_Selected As Integer = 0

            ' I_Selected counts the checked rows in grid order. Its value goes into the third
            ' field of each marker Tag.
            For Each dgvr As DataGridViewRow In Me.DataGridView1.Rows
                Dim Selected_CB As Boolean = dgvr.Cells("Selected_Item").Value

                If Selected_CB = True Then

                    ' Fixed value passed straight through to Outlet_Square_Theme as its brand
                    ' argument.
                    Dim Brand_Found As Integer = 34
                    Dim Has_Info As Boolean = 0
                    ' A checked row gets a marker only when a brand column was found. Otherwise
                    ' nothing is drawn, but I_Selected still advances.
                    If BrandIndex > 0 Then
                        Has_Info = 1
                    End If

                    If Has_Info Then
                        Dim BrandName As String = ""
                        Dim VarValues As String = ""
                        If BrandIndex > 0 Then
                            BrandName = NZ(dgvr.Cells(BrandIndex).Value, "")
                            ' An empty brand falls back to the green icon.
                            If BrandName.Length = 0 Then
                                BrandName = "GREEN"
                            End If
                        Else
                            BrandName = NZ(dgvr.Cells("p1_br_name"), "")
                        End If
                        If My_DataIndex > 0 Then
                            VarValues = NZ(dgvr.Cells(My_DataIndex).Value, "")
                        Else
                            VarValues = ""
                        End If
                        Dim Tmp_Img As Image
                        ' Colour names match regardless of case, because of ToUpper. "Red" selects
                        ' imagered, and any other brand text is looked up in photoList through
                        ' Key_Num.
                        If BrandName.ToUpper = "GREEN" Then
                            Tmp_Img = imagegreen
                        ElseIf BrandName.ToUpper = "BLUE" Then
                            Tmp_Img = imageblue
                        ElseIf BrandName.ToUpper = "YELLOW" Then
                            Tmp_Img = imageyellow
                        ElseIf BrandName.ToUpper = "ORANGE" Then
                            Tmp_Img = imageorange
                        ElseIf BrandName.ToUpper = "RED" Then
                            Tmp_Img = imagered
                        ElseIf BrandName.ToUpper = "BLACK" Then
                            Tmp_Img = imageblack
                        ElseIf BrandName.ToUpper = "GRAY" Then
                            Tmp_Img = imagegray
                        Else
                            Tmp_Img = Utilities.photoList.Images(Utilities.Key_Num(BrandName, Utilities.Active_Product))
                        End If

                        ' Latitude comes from LATY_NUM and longitude from LONX_NUM, the order
                        ' PointLatLng expects.
                        Dim Custom_Outlet As GMapMarker = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(dgvr.Cells("LATY_NUM").Value, dgvr.Cells("LONX_NUM").Value), Tmp_Img, False)


                        With Custom_Outlet
                            .Size = New Size(18, 18)
                            .IsVisible = True
                            ' The Tag has the form TEMP|<data>|<n>. For example, the third checked
                            ' row with data "A;B" gets "TEMP|A;B|2".
                            .Tag = "TEMP" & "|" & VarValues & "|" & I_Selected.ToString
                            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(Custom_Outlet)
                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            .ToolTipText = dgvr.Cells("OUTL_Name").Value & vbCrLf & dgvr.Cells("OUTL_ID").Value
                        End With
                        myBCGmap.Overlays(Overlay).Markers.Add(Custom_Outlet)

                        Dim Outlet_Color As Color = Color.Red
                        Dim local As Boolean = 0
                        ' The colour passed on is always blue, because it overwrites the red set
                        ' just above.
                        Outlet_Color = Color.Blue
                        Outlet_Square_Theme(New GMap.NET.PointLatLng(dgvr.Cells("LATY_NUM").Value, dgvr.Cells("LONX_NUM").Value), "", Outlet_Color, NZ(dgvr.Cells("OUTL_ID").Value, ""), NZ(dgvr.Cells("OUTL_NAME").Value, ""), Brand_Found, 0)
                    Else
                    End If
                    I_Selected += 1

                End If
            Next
            ' One redraw after all markers are added, rather than one per marker.
            myBCGmap.Refresh()

        Catch ex As Exception
            ' Any failure shows its message and returns before the success message. Markers
            ' already added before the failure stay on the map.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        MessageBox.Show("New Layer has been created...")
    End Sub

    ''' <summary>
    ''' Handles the Clear button only. RowIndex -1 is the header row, and it is skipped.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        Dim senderGrid As DataGridView = DirectCast(sender, DataGridView)
        If TypeOf senderGrid.Columns(e.ColumnIndex) Is DataGridViewButtonColumn AndAlso _
             e.RowIndex >= 0 Then

            ' Clears the markers or polygons, as column 1 says, of the overlay at the index in
            ' column 5. The overlay itself stays in the collection, so the indexes stored in other
            ' rows stay valid.
            If DataGridView1.Rows(e.RowIndex).Cells(4).Value > 0 Then
                If DataGridView1.Rows(e.RowIndex).Cells(1).Value = "Markers" Then
                    myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Markers.Clear()
                ElseIf DataGridView1.Rows(e.RowIndex).Cells(1).Value = "Polygons" Then
                    myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Polygons.Clear()
                End If

            Else


            End If
            ' The grid is rebuilt even when nothing was cleared. An emptied overlay without one of
            ' the special Ids then drops out of the list.
            Load_Grid()
        End If

    End Sub

    Private Sub dataGridView1_CellValueChanged(ByVal sender As Object, _
     ByVal e As DataGridViewCellEventArgs) _
     Handles DataGridView1.CellValueChanged
        ' Comparing the Boolean to 0 tests for False. Edits written by code while loading is True
        ' are ignored.
        If loading = 0 Then
            If e.ColumnIndex = 2 Then
                ' Turning on the traffic or demographics overlay while it has no markers loads its
                ' data first. Later toggles only change visibility.
                If DataGridView1.Rows(e.RowIndex).Cells(2).Value And myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Id = "traffic" And myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Markers.Count = 0 Then
                    Load_or_Display_Traffic()
                ElseIf DataGridView1.Rows(e.RowIndex).Cells(2).Value And myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Id = "demographics" And myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Markers.Count = 0 Then
                    ' The filter text is built from the active tactic. With Active_TACTIC_ID 7 it
                    ' becomes " Where Tactic_ID=7 Or tactic_ID=0;".
                    Load_or_Display_Demographic(" Where Tactic_ID=" & Utilities.Active_TACTIC_ID & " Or tactic_ID=0;")
                End If
                ' Applies the checkbox state to the overlay for every row, whether it was checked
                ' or unchecked.
                myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).IsVisibile = DataGridView1.Rows(e.RowIndex).Cells(2).Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' A checkbox cell stays dirty until focus leaves it. Committing as soon as it turns dirty
    ''' makes CellValueChanged fire on the click itself.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, _
   ByVal e As EventArgs) _
   Handles DataGridView1.CurrentCellDirtyStateChanged
        If DataGridView1.IsCurrentCellDirty Then
            DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.Columns(3).Name = "Clear" Then
            DataGridView1.CurrentCell.Value = "Losd"


        End If
    End Sub

    ''' <summary>
    ''' Appends a row for the chosen layer, then, for LAYER_ID 1 to 5, builds a new overlay named
    ''' after the layer from its LAYERS_DATA rows. For any other ID only the grid row is added.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TS_cbo_Layers.SelectedIndexChanged

        DataGridView1.Rows.Add()
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0).Value = TS_cbo_Layers.SelectedItem
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1).Value = "Markers"
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1).Tag = "Layers"
        Dim wasLoading As Boolean = loading
        ' The checkbox is set while loading is True, so CellValueChanged does not touch an overlay
        ' that has not been added yet.
        loading = True
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(2).Value = True
        loading = wasLoading
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(2).Tag = myBCGmap.Overlays.Count 'Overlay id
        ' Overlays.Count taken before the Add becomes the new overlay's index once it is appended.
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(5).Value = myBCGmap.Overlays.Count 'Overlay id

        ' The name is escaped with MySqlHelper.EscapeString before it goes into the quoted SQL
        ' string. If no layer has that name, Rows(0) throws.
        Dim Layer_Type As Object = BD.QueryView("Select LAYER_ID From LAYERS Where Name='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(TS_cbo_Layers.SelectedItem)) & "';").Rows(0)(0)
        Select Case Layer_Type
            Case 1
                Dim Layer_Data As DataTable
                ' Layer_Type is a number taken from the database, and it is concatenated into the
                ' query without quotes.
                Layer_Data = BD.QueryView("Select * From LAYERS_DATA Where LAYER_ID=" & Layer_Type)
                Dim tmp As New GMap.NET.WindowsForms.GMapOverlay(TS_cbo_Layers.SelectedItem)
                ' The overlay is added, and its count cell filled, only when the layer has data
                ' rows.
                If Layer_Data.Rows.Count > 0 Then
                    myBCGmap.Overlays.Add(tmp)
                    tmp.IsVisibile = True
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(4).Value = Layer_Data.Rows.Count  'Property  
                    For i As Integer = 0 To Layer_Data.Rows.Count - 1
                        Dim p1 As String = ""
                        ' Looks for the icon <LOGO>.png first in Logos_Dir, then in Resources_Dir,
                        ' and otherwise uses marker.png. For example, LOGO "a1" tries Logos_Dir &
                        ' "a1.png" first.
                        If System.IO.File.Exists(Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        ElseIf System.IO.File.Exists(Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        Else
                            p1 = Resources_Dir & "marker.png"
                        End If


                        Dim new_icon As Image = TryCast(Image.FromFile(p1), Bitmap)
                        Dim Custom_Outlet As GMapMarker = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(Layer_Data.Rows(i)("LATY_NUM"), Layer_Data.Rows(i)("LONX_NUM")), new_icon, False)


                        With Custom_Outlet
                            .Size = New Size(18, 18)
                            .IsVisible = True
                            .Tag = "TEMP" & "|"
                            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(Custom_Outlet)
                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            ' Scans this form's grid columns for a label column name. While none
                            ' matches, each step writes the Name and ID text, so with no label
                            ' column the tooltip ends as the name and ID on two lines.
                            For x As Integer = 0 To DataGridView1.Columns.Count - 1
                                If DataGridView1.Columns(x).Name.ToUpper = "LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "OUTL_LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "LBL_NAME" Then
                                    .ToolTipText = (Layer_Data.Rows(i)(x)).Value
                                    Exit For
                                Else
                                    .ToolTipText = Layer_Data.Rows(i)("Name") & vbCrLf & Layer_Data.Rows(i)("ID")
                                End If
                            Next

                        End With
                        ' Uses the tmp reference. The other branches reach the same object as the
                        ' last item of Overlays, since it was just appended.
                        tmp.Markers.Add(Custom_Outlet)
                    Next


                End If
            ' Same steps as LAYER_ID 1, except the overlay's visibility is not set here.
            Case 2
                Dim Layer_Data As DataTable
                Layer_Data = BD.QueryView("Select * From LAYERS_DATA Where LAYER_ID=" & Layer_Type)
                Dim tmp As New GMap.NET.WindowsForms.GMapOverlay(TS_cbo_Layers.SelectedItem)
                If Layer_Data.Rows.Count > 0 Then
                    myBCGmap.Overlays.Add(tmp)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(4).Value = Layer_Data.Rows.Count  'Property

                    For i As Integer = 0 To Layer_Data.Rows.Count - 1
                        Dim p1 As String = ""
                        If System.IO.File.Exists(Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        ElseIf System.IO.File.Exists(Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        Else
                            p1 = Resources_Dir & "marker.png"
                        End If
                        Dim new_icon As Image = Image.FromFile(p1)
                        Dim Custom_Outlet As GMapMarker = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(Layer_Data.Rows(i)("LATY_NUM"), Layer_Data.Rows(i)("LONX_NUM")), new_icon, False)


                        With Custom_Outlet
                            .Size = New Size(18, 18)
                            .IsVisible = True
                            .Tag = "TEMP" & "|"
                            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(Custom_Outlet)
                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            For x As Integer = 0 To DataGridView1.Columns.Count - 1
                                If DataGridView1.Columns(x).Name.ToUpper = "LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "OUTL_LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "LBL_NAME" Then
                                    .ToolTipText = (Layer_Data.Rows(i)(x)).Value
                                    Exit For
                                Else
                                    .ToolTipText = Layer_Data.Rows(i)("Name") & vbCrLf & Layer_Data.Rows(i)("ID")
                                End If
                            Next

                        End With
                        myBCGmap.Overlays(myBCGmap.Overlays.Count - 1).Markers.Add(Custom_Outlet)
                    Next


                End If
            Case 3
                Dim Layer_Data As DataTable
                Layer_Data = BD.QueryView("Select * From LAYERS_DATA Where LAYER_ID=" & Layer_Type)
                Dim tmp As New GMap.NET.WindowsForms.GMapOverlay(TS_cbo_Layers.SelectedItem)
                If Layer_Data.Rows.Count > 0 Then
                    myBCGmap.Overlays.Add(tmp)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(4).Value = Layer_Data.Rows.Count  'Property

                    For i As Integer = 0 To Layer_Data.Rows.Count - 1
                        Dim p1 As String = ""
                        If System.IO.File.Exists(Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        ElseIf System.IO.File.Exists(Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        Else
                            ' Same as the other branches, except for the fallback image used when
                            ' no logo file is found.
                            p1 = Resources_Dir & "CVS5.png"
                        End If


                        Dim new_icon As Image = Image.FromFile(p1)
                        Dim Custom_Outlet As GMapMarker = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(Layer_Data.Rows(i)("LATY_NUM"), Layer_Data.Rows(i)("LONX_NUM")), new_icon, False)


                        With Custom_Outlet
                            .Size = New Size(18, 18)
                            .IsVisible = True
                            .Tag = "TEMP" & "|"
                            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(Custom_Outlet)
                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            For x As Integer = 0 To DataGridView1.Columns.Count - 1
                                If DataGridView1.Columns(x).Name.ToUpper = "LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "OUTL_LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "LBL_NAME" Then
                                    .ToolTipText = (Layer_Data.Rows(i)(x)).Value
                                    Exit For
                                Else
                                    .ToolTipText = Layer_Data.Rows(i)("Name") & vbCrLf & Layer_Data.Rows(i)("ID")
                                End If
                            Next

                        End With
                        myBCGmap.Overlays(myBCGmap.Overlays.Count - 1).Markers.Add(Custom_Outlet)
                    Next


                End If
            ' Same marker-building steps, for LAYER_ID 4.
            Case 4
                Dim Layer_Data As DataTable
                Layer_Data = BD.QueryView("Select * From LAYERS_DATA Where LAYER_ID=" & Layer_Type)

                Dim tmp As New GMap.NET.WindowsForms.GMapOverlay(TS_cbo_Layers.SelectedItem)
                If Layer_Data.Rows.Count > 0 Then
                    myBCGmap.Overlays.Add(tmp)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(4).Value = Layer_Data.Rows.Count  'Property

                    For i As Integer = 0 To Layer_Data.Rows.Count - 1
                        Dim p1 As String = ""
                        If System.IO.File.Exists(Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        ElseIf System.IO.File.Exists(Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        Else
                            p1 = Resources_Dir & "marker.png"
                        End If
                        Dim new_icon As Image = Image.FromFile(p1)
                        Dim Custom_Outlet As GMapMarker = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(Layer_Data.Rows(i)("LATY_NUM"), Layer_Data.Rows(i)("LONX_NUM")), new_icon, False)


                        With Custom_Outlet
                            .Size = New Size(18, 18)
                            .IsVisible = True
                            .Tag = "TEMP" & "|"
                            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(Custom_Outlet)
                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            For x As Integer = 0 To DataGridView1.Columns.Count - 1
                                If DataGridView1.Columns(x).Name.ToUpper = "LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "OUTL_LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "LBL_NAME" Then
                                    .ToolTipText = (Layer_Data.Rows(i)(x)).Value
                                    Exit For
                                Else
                                    .ToolTipText = Layer_Data.Rows(i)("Name") & vbCrLf & Layer_Data.Rows(i)("ID")
                                End If
                            Next

                        End With
                        myBCGmap.Overlays(myBCGmap.Overlays.Count - 1).Markers.Add(Custom_Outlet)
                    Next
                End If

            ' Same marker-building steps, for LAYER_ID 5.
            Case 5
                Dim Layer_Data As DataTable
                Layer_Data = BD.QueryView("Select * From LAYERS_DATA Where LAYER_ID=" & Layer_Type)
                Dim tmp As New GMap.NET.WindowsForms.GMapOverlay(TS_cbo_Layers.SelectedItem)
                If Layer_Data.Rows.Count > 0 Then
                    myBCGmap.Overlays.Add(tmp)
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(4).Value = Layer_Data.Rows.Count  'Property
                    For i As Integer = 0 To Layer_Data.Rows.Count - 1
                        Dim p1 As String = ""
                        If System.IO.File.Exists(Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Logos_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        ElseIf System.IO.File.Exists(Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png") Then
                            p1 = Resources_Dir & Layer_Data.Rows(i)("LOGO").ToString & ".png"
                        Else
                            p1 = Resources_Dir & "marker.png"
                        End If


                        Dim new_icon As Image = Image.FromFile(p1)
                        Dim Custom_Outlet As GMapMarker = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(Layer_Data.Rows(i)("LATY_NUM"), Layer_Data.Rows(i)("LONX_NUM")), new_icon, False)


                        With Custom_Outlet
                            .Size = New Size(18, 18)
                            .IsVisible = True
                            .Tag = "TEMP" & "|"
                            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(Custom_Outlet)
                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            For x As Integer = 0 To DataGridView1.Columns.Count - 1
                                If DataGridView1.Columns(x).Name.ToUpper = "LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "OUTL_LABEL" Or DataGridView1.Columns(x).Name.ToUpper = "LBL_NAME" Then
                                    .ToolTipText = (Layer_Data.Rows(i)(x)).Value
                                    Exit For
                                Else
                                    .ToolTipText = Layer_Data.Rows(i)("Name") & vbCrLf & Layer_Data.Rows(i)("ID")
                                End If
                            Next

                        End With
                        myBCGmap.Overlays(myBCGmap.Overlays.Count - 1).Markers.Add(Custom_Outlet)
                    Next
                End If
                ' Sits inside the LAYER_ID 5 branch, so only that branch forces a map redraw here.
                myBCGmap.Refresh()

        End Select
        ' Resizes the grid and form to take in the newly appended row.
        adjust_grid()
    End Sub

    ''' <summary>
    ''' Rebuilds the rows from the map's overlays. Rows added from the combo stay only if their
    ''' overlay matches a Load_Grid rule, and they then show the overlay Id.
    ''' </summary>
    Private Sub TS_btn_refresh_Click(sender As Object, e As EventArgs) Handles TS_btn_refresh.Click
        Load_Grid()
    End Sub

End Class
