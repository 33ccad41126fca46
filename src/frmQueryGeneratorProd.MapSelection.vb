' Partial form code that plots checked grid rows as outlet markers on a GMap.NET map and drives
' map actions from the grid's context menus. ShowSelectionToolStripMenuItem_Click reads the
' Selected_Item check cells, looks each outlet up in dt_OUTL and adds image markers to
' Outlet_Overlay, tagging each one "OUTLET|id|n". The blink timer and the stop-blink handler find
' markers by splitting that tag, so outlets must be plotted before blinking changes anything.
' Other handlers read the row at mouseLocation.RowIndex and query OUTL or D for LATY_NUM/LONX_NUM.
' They use it to center the map, open a street view form, draw an OpenStreetMap route between two
' outlets, or write the map center back into the grid and the database.
Imports ZALLALIA.MYBCG.NET
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports MySql.Data.MySqlClient

Partial Public Class frmQueryGeneratorProd
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "Properties"

#End Region
    ''' <summary>
    ''' Makes two passes over the grid: the first counts checked rows so it can stop early, and the
    ''' second adds a marker and a themed square for each checked row with a matching dt_OUTL
    ''' record. Any exception shows its message and skips the final confirmation, while markers
    ''' added before it stay on the map.
    ''' </summary>
    Private Sub ShowSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowSelectionToolStripMenuItem.Click

        Try
            '1- Identify if there are records in the DGV:
            Dim counter = 0
            For Each row As DataGridViewRow In Me.DataGridView1.Rows
                ' A check cell whose value is Nothing converts to False, so an untouched row
                ' counts as unselected.
                Dim ch As Boolean = row.Cells("Selected_Item").Value
                If ch = True Then
                    counter += 1
                End If

            Next
            If counter = 0 Then
                MsgBox("Nothing is selected")
                Exit Sub

            End If
            '2- Ask if user wants to keep existing plotted items
            Dim result As DialogResult = MessageBox.Show("Do you wish to clear?", "clear", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Answering No keeps the earlier markers, so plotting the same outlets again stacks a
            ' second marker on each.
            If result = DialogResult.Yes Then
                'Delete the Talon+cust_plantilla markers
                Outlet_Overlay.Markers.Clear()
                objects.Markers.Clear()
                Call objectsSquare.Clear()

            End If


            Dim counter2 = 0
            Dim pix As Image = New Bitmap(300, 100)
            pix.Dispose()
            pix = Image.FromFile(Logos_Dir + "VELRARA.png")
            Using g As Graphics = Graphics.FromImage(pix), arrow As Image = Image.FromFile(Logos_Dir + "arrowGreen.png")
                g.DrawImage(arrow, New Point(1, 1))
            End Using
            pix.Dispose()
            Dim col_key_index As Integer = 0

            ' Takes the first column whose name, ignoring case, is MARCA, BRAND, P1_BR_NAME or
            ' BR_NAME. Index 0 also means no match, so a brand column in the first position is
            ' treated as absent and the brand comes from dt_OUTL instead.
            For j = 0 To Me.DataGridView1.Columns.Count - 1
                If Me.DataGridView1.Columns(j).Name.ToUpper = "MARCA" Or
                    Me.DataGridView1.Columns(j).Name.ToUpper = "BRAND" Or
                    Me.DataGridView1.Columns(j).Name.ToUpper = "P1_BR_NAME" Or
                    Me.DataGridView1.Columns(j).Name.ToUpper = "BR_NAME" Then
                    col_key_index = j
                    Exit For
                End If
            Next

            ' Each image is loaded once and shared by every marker.
            Dim blue As Bitmap = TryCast(Image.FromFile(Logos_Dir + "blue.png"), Bitmap)
            Dim gray As Bitmap = TryCast(Image.FromFile(Logos_Dir + "gray_small.png"), Bitmap)
            Dim green As Bitmap = TryCast(Image.FromFile(Logos_Dir + "green.png"), Bitmap)
            Dim yellow As Bitmap = TryCast(Image.FromFile(Logos_Dir + "yellow.png"), Bitmap)
            Dim orange As Bitmap = TryCast(Image.FromFile(Logos_Dir + "orange.png"), Bitmap)
            Dim red As Bitmap = TryCast(Image.FromFile(Logos_Dir + "red.png"), Bitmap)
            Dim black As Bitmap = TryCast(Image.FromFile(Logos_Dir + "black_small.png"), Bitmap)
            For Each row As DataGridViewRow In Me.DataGridView1.Rows

                Dim ch As Boolean = row.Cells("Selected_Item").Value


                If ch = True Then
                    Dim picSIZE As Integer = 30
                    Dim customer_image As Image
                    ' The filter is built without quotes, so ID1 must hold a value the DataTable
                    ' expression can compare to OUTL_ID; for ID1 = 125 the filter reads "OUTL_ID =
                    ' 125".
                    Dim resultsOUTL() As System.Data.DataRow = dt_OUTL.Select("OUTL_ID = " & row.Cells("ID1").Value)

                    If resultsOUTL.Length > 0 Then
                        Dim found As Boolean = False
                        If col_key_index > 0 Then found = True
                        If resultsOUTL.Count <> 0 Then found = True
                        If found Then
                            Dim cust_plantilla As String = ""
                            'sold by dependable and the appropriate picture:
                            If col_key_index > 0 Then
                                cust_plantilla = NZ(row.Cells(col_key_index).Value, "")
                                ' An empty brand cell falls back to GREEN, while with no brand
                                ' column the p1_br_name value is used as it stands.
                                If cust_plantilla.Length = 0 Then cust_plantilla = "GREEN"
                            Else
                                cust_plantilla = NZ(resultsOUTL(0).Item("p1_br_name"), "")
                            End If

                            ' Matching here ignores case, so "blue", "Blue" and "BLUE" all pick
                            ' the blue bitmap. Any other value, such as a brand name, is resolved
                            ' through photoList with the key Key_Num returns for it and
                            ' Active_Product.
                            Select Case cust_plantilla.ToUpper()
                                Case "GREEN"
                                    customer_image = green
                                Case "BLUE"
                                    customer_image = blue
                                Case "YELLOW"
                                    customer_image = yellow
                                Case "ORANGE"
                                    customer_image = orange
                                Case "RED"
                                    customer_image = red
                                Case "BLACK"
                                    customer_image = black
                                Case "GRAY"
                                    customer_image = gray
                                Case Else
                                    customer_image = photoList.Images.Item(Key_Num(cust_plantilla, Active_Product))
                                    'grouped value
                            End Select

                            ' LATY_NUM supplies the latitude and LONX_NUM the longitude; the same
                            ' pair places the square below.
                            Dim z As New ZALLALIA.MYBCG.NET.GMapMarkerImage(New PointLatLng(resultsOUTL(0)("LATY_NUM"), resultsOUTL(0)("LONX_NUM")), customer_image, False)
                            With z
                                ' The default marker is 19x19 px with a square size of 30. Only
                                ' the DORTAVEX market enlarges some brands.
                                .Size = New Size(19, 19)
                                If Market_Name.ToUpper = "DORTAVEX" Then
                                    ' These comparisons are case-sensitive, unlike the Select Case
                                    ' above. Only an exact "VELRARA", "blue" or "green" changes
                                    ' the size.
                                    If cust_plantilla = "VELRARA" Then
                                        .Size = New Size(28, 28)
                                        picSIZE = 35
                                    End If

                                    If cust_plantilla = "blue" Then
                                        .Size = New Size(30, 30)
                                        picSIZE = 39
                                    End If

                                    If cust_plantilla = "green" Then
                                        .Size = New Size(30, 30)
                                        picSIZE = 41
                                    End If
                                Else
                                End If
                                .IsVisible = True
                                ' The tag holds the outlet id and the row's position among checked
                                ' rows, e.g. "OUTLET|125|2" for the third checked row. The blink
                                ' handlers split on "|" and compare element 1 with the row's
                                ' OUTL_ID cell, so this layout must stay in step with them.
                                .Tag = "OUTLET|" & resultsOUTL(0)("OUTL_ID") & "|" & counter2.ToString


                                ' The tooltip appears only on hover and shows the outlet name
                                ' above its id.
                                .ToolTip = New GMapRoundedToolTip(z)
                                .ToolTipMode = MarkerTooltipMode.OnMouseOver


                                .ToolTipText = resultsOUTL(0)("OUTL_Name") & vbNewLine & resultsOUTL(0)("OUTL_ID")


                            End With
                            Outlet_Overlay.Markers.Add(z)

                            Dim square_color As Color = Color.Red
                            Dim Is_Demo As Boolean = False
                            ' TYPE_OF_OPERATION picks the square color: 1 blue, 2 black, 3 red, 4
                            ' fuchsia, 5 to 7 yellow with Is_Demo set, and any other value pink.
                            Select Case NZ(resultsOUTL(0)("TYPE_OF_OPERATION"), 0)
                                Case 1 'business partner
                                    square_color = Color.Blue
                                Case 2
                                    square_color = Color.Black
                                Case 3
                                    square_color = Color.Red
                                Case 4
                                    square_color = Color.Fuchsia
                                Case 5, 6, 7
                                    square_color = Color.Yellow
                                    Is_Demo = True
                                Case Else
                                    square_color = Color.Pink
                            End Select

                            ' picSIZE is passed through so the square follows the marker: 30 by
                            ' default, or 35, 39 or 41 for the brands enlarged in the DORTAVEX
                            ' market. The empty string and the trailing 0 are the same for every
                            ' outlet.
                            Outlet_Square_Theme(New PointLatLng(resultsOUTL(0)("LATY_NUM"), resultsOUTL(0)("LONX_NUM")), "", square_color, NZ(resultsOUTL(0)("OUTL_ID"), ""), NZ(resultsOUTL(0)("OUTL_NAME"), ""), picSIZE, 0)
                        Else
                            'sold by others
                        End If
                    End If
                    ' Counts every checked row, plotted or not, so tag positions can skip numbers
                    ' when an id has no dt_OUTL match.
                    counter2 += 1
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        MessageBox.Show("Outlet/Stores have been plotted...")
    End Sub

    Private Sub PhotoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhotoToolStripMenuItem.Click
        'Show following Form
        Dim sqlString2 As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= '" & MySqlHelper.EscapeString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString()) & "';"
        Dim dt As DataTable = BD.queryDataTable(sqlString2)
        If dt.Rows.Count = 0 Then Exit Sub


        With New Streetview_Image
            .iniID(dt.Rows(0).Item("LATY_NUM"), dt.Rows(0).Item("LONX_NUM"), DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString(), "")
            .Show()
        End With


    End Sub

    ''' <summary>
    ''' Centers the map on the outlet chosen in the combo box, then moves the grid selection one row
    ''' down.
    ''' </summary>
    Private Sub TS_CBO_SITES_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TS_CBO_SITES.SelectedIndexChanged

        If cbo_DT.Rows.Count < 1 Then Exit Sub
        Dim results() As System.Data.DataRow = cbo_DT.Select("outl_id = " & TS_CBO_SITES.SelectedItem & " ", "outl_id asc")
        Dim counter As Integer = 0
        ' Exit While at the end means the body runs at most once and uses only the first match;
        ' with no match the map does not move and the grid selection is left alone.
        While counter < results.Length
            Dim currentOUTLRow As System.Data.DataRow = results(counter)
            _myDORVANEXMap.Position = New PointLatLng(currentOUTLRow.Item("laty_num"), currentOUTLRow.Item("lonx_num"))

            'Select next Row:
            If DataGridView1.CurrentRow Is Nothing Then Exit Sub
            ' On the last row nothing new is selected, so the selection never wraps to the top.
            If DataGridView1.CurrentRow.Index < DataGridView1.Rows.Count - 1 Then
                DataGridView1.Rows(DataGridView1.CurrentRow.Index + 1).Selected = True
            End If
            Exit While
        End While
    End Sub

#Region "timer 1..."       'to blink
    ''' <summary>
    ''' Starts the same 500 ms blink as BlinkSelectionToolStripMenuItem_Click.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs)
        'Blink
        Timer1.Interval = 500
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Each tick flips the outline of every checked row's marker: a marker without OutPen gets a 2
    ''' px black pen, and one with a pen has it disposed and cleared. At 500 ms the outline shows
    ''' for half a second and hides for half a second, and Refresh redraws the map so the change
    ''' appears.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        For Each row As DataGridViewRow In Me.DataGridView1.Rows

            Dim ch As Boolean = row.Cells("Selected_Item").Value


            If ch = True Then

                'We have found a selected customer...now let's get its marker index
                For j = 0 To Outlet_Overlay.Markers.Count - 1
                    Dim valueSplitted As String() = Outlet_Overlay.Markers(j).Tag.Split("|")
                    If valueSplitted(1) = row.Cells("OUTL_ID").Value Then
                        Dim outMarker As ZALLALIA.MYBCG.NET.GMapMarkerImage = TryCast(Outlet_Overlay.Markers(j), ZALLALIA.MYBCG.NET.GMapMarkerImage)
                        If outMarker.OutPen Is Nothing Then
                            outMarker.OutPen = New Pen(Brushes.Black, 2)
                        Else
                            ' The pen is disposed before the reference is dropped, so each off
                            ' phase releases the pen made in the on phase.
                            outMarker.OutPen.Dispose()
                            outMarker.OutPen = Nothing
                        End If
                    End If

                Next
            Else
            End If
        Next row
        _myDORVANEXMap.Refresh()
    End Sub

    Private Sub BlinkSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlinkSelectionToolStripMenuItem.Click
        Timer1.Interval = 500
        Timer1.Start()
    End Sub

    Private Sub StopBlinkingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopBlinkingToolStripMenuItem.Click
        ' The timer stops first so no later tick can put a pen back after it is removed.
        Timer1.Stop()
        ' Only markers of rows checked now are reset; a marker whose row was unchecked during
        ' blinking keeps the pen it had at that moment.
        For Each row As DataGridViewRow In Me.DataGridView1.Rows

            Dim ch As Boolean = row.Cells("Selected_Item").Value


            If ch = True Then

                'We have found a selected customer...now let's get its marker index
                For j = 0 To Outlet_Overlay.Markers.Count - 1
                    Dim valueSplitted As String() = Outlet_Overlay.Markers(j).Tag.Split("|")
                    If valueSplitted(1) = row.Cells("OUTL_ID").Value Then
                        Dim outMarker As ZALLALIA.MYBCG.NET.GMapMarkerImage = TryCast(Outlet_Overlay.Markers(j), ZALLALIA.MYBCG.NET.GMapMarkerImage)
                        If Not outMarker.OutPen Is Nothing Then
                            outMarker.OutPen.Dispose()
                            outMarker.OutPen = Nothing
                        End If
                    End If

                Next
            Else
            End If
        Next row

    End Sub

    ''' <summary>
    ''' Draws a road route between the outlets in the row's FR_OUTL_ID and TO_OUTL_ID cells and
    ''' shows its length in the form title.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TS_mnu_Route.Click

        If routesOverlay Is Nothing Then
            _myDORVANEXMap.Overlays.Add(routesOverlay)
        End If

        ' Clearing first keeps at most one route on the overlay.
        routesOverlay.Routes.Clear()

        Dim sqlString As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= '" & MySqlHelper.EscapeString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("FR_OUTL_ID").Value.ToString()) & "';"
        Dim dt As DataTable = BD.queryDataTable(sqlString)
        ' The query lists LONX_NUM before LATY_NUM, so column 0 is the longitude and column 1 the
        ' latitude, while PointLatLng takes latitude first.
        Dim LonxFR As Double = dt.Rows(0).Item(0)
        Dim LatyFR As Double = dt.Rows(0).Item(1)

        Dim P1 As New PointLatLng(LatyFR, LonxFR)

        sqlString = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= '" & MySqlHelper.EscapeString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("TO_OUTL_ID").Value.ToString()) & "';"
        dt = BD.queryDataTable(sqlString)
        Dim Lonx As Double = dt.Rows(0).Item(0)
        Dim Laty As Double = dt.Rows(0).Item(1)

        Dim P2 As New PointLatLng(Laty, Lonx)
        Try

            Dim r As GMap.NET.WindowsForms.GMapRoute = Nothing
            ' Asks the OpenStreetMap provider for a route with both boolean flags false and zoom
            ' 0; a Nothing result is reported as not found and leaves the overlay empty.
            Dim route As MapRoute = GMapProviders.OpenStreetMap.GetRoute(P1, P2, False, False, 0)

            If route IsNot Nothing Then
                r = New GMap.NET.WindowsForms.GMapRoute(route.Points, "My route2")
                ' GMapRoute.Distance is in kilometres; when TA_UNIT is not KM it is divided by
                ' 1.609344 for miles, so a 16.09344 km route reads "10 M". LA_DEMAND.DORVANEXRound
                ' receives 3 as its second argument.
                Me.Text = "OSM:" & If(My.Settings.TA_UNIT = "KM", LA_DEMAND.DORVANEXRound(r.Distance, 3) & " Km", LA_DEMAND.DORVANEXRound(r.Distance / 1.609344, 3) & " M").ToString
            Else
                MsgBox("Route not found")
                Exit Sub
            End If
            routesOverlay.Routes.Add(r)

            ' Adding only when absent keeps the overlay from being registered twice.
            If Not _myDORVANEXMap.Overlays.Contains(routesOverlay) Then _myDORVANEXMap.Overlays.Add(routesOverlay)

            If r IsNot Nothing Then
                ' Zooms to fit the route, then styles it as a purple line with an arrow anchor at
                ' the first outlet and a round cap at the second.
                _myDORVANEXMap.ZoomAndCenterRoute(route)

                With r.Stroke
                    .Width = 2
                    .DashStyle = Drawing2D.DashStyle.Solid
                    .Color = Color.Purple
                    .StartCap = Drawing2D.LineCap.ArrowAnchor
                    .EndCap = Drawing2D.LineCap.Round
                End With
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' This handler and CheckBox3_CheckedChanged both set DataGridView1.ContextMenuStrip, so the
    ''' last one toggled wins, and unchecking either removes whichever menu is attached at that
    ''' moment.
    ''' </summary>
    Private Sub RouteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RouteToolStripMenuItem.Click
        If RouteToolStripMenuItem.Checked Then
            DataGridView1.ContextMenuStrip = CM_ROUTING
        Else
            DataGridView1.ContextMenuStrip = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Opens FrmStreetViewGoogle for the row at mouseLocation at this form's size; Top and Left are
    ''' set after Show so the new form sits over this one.
    ''' </summary>
    Private Sub StreetViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StreetViewToolStripMenuItem.Click

        Dim sqlString2 As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= '" & MySqlHelper.EscapeString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString()) & "';"
        Dim dt As DataTable = BD.queryDataTable(sqlString2)
        If dt.Rows.Count = 0 Then Exit Sub


        With New FrmStreetViewGoogle
            .ini_(dt.Rows(0).Item("LATY_NUM"), dt.Rows(0).Item("LONX_NUM"), DataGridView1.Rows(mouseLocation.RowIndex).Cells("ID1").Value.ToString())
            .Width = Me.Width
            .Height = Me.Height
            .Show()
            .Top = Me.Top
            .Left = Me.Left
        End With


    End Sub

    ''' <summary>
    ''' Attaches DMD_MENU while the checkbox is ticked, sharing the one ContextMenuStrip slot with
    ''' RouteToolStripMenuItem_Click.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_DMD_AREAS.CheckedChanged
        If Me.TS_CKBX_DMD_AREAS.Checked Then
            DataGridView1.ContextMenuStrip = DMD_MENU
        Else
            DataGridView1.ContextMenuStrip = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Centers the map on the D record whose DMD_ID is in the clicked row, trying a DMD_ID column
    ''' before a D.DMD_ID column.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim dt As New DataTable
        Dim sqlString2 As String = ""
        Dim dma_r As System.Data.DataRow
        If DataGridView1.Columns.Contains("DMD_ID") Then
            sqlString2 = "SELECT LONX_NUM, LATY_NUM from D where DMD_ID= '" & MySqlHelper.EscapeString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("DMD_ID").Value.ToString()) & "';"

        ElseIf DataGridView1.Columns.Contains("D.DMD_ID") Then
            sqlString2 = "SELECT LONX_NUM, LATY_NUM from D where DMD_ID= '" & MySqlHelper.EscapeString(DataGridView1.Rows(mouseLocation.RowIndex).Cells("D.DMD_ID").Value.ToString()) & "';"

        Else
            MsgBox("This action requieres that the Query contains a column DMD or D.DMD...Exiting.")
            Exit Sub
        End If
        dt = BD.queryDataTable(sqlString2)
        If dt.Rows.Count > 0 Then
            dma_r = dt.Rows(0)
            Try
                ' Double.Parse reads the field values with the current culture; a parse failure is
                ' shown as a message and leaves the map where it was.
                _myDORVANEXMap.Position = New PointLatLng(Double.Parse(dma_r.Item("LATY_NUM")), Double.Parse(dma_r.Item("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the map's current center into the clicked row, then tries to save the bound table.
    ''' </summary>
    Private Sub GetCoordinatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GetCoordinatesToolStripMenuItem.Click
        'capture the coordinates of the map and put them on the Grid
        If DataGridView1.Columns.Contains("LATY_NUM") Then
            ' Only LATY_NUM is checked, so a grid with LATY_NUM must also have a LONX_NUM column.
            DataGridView1.Rows(mouseLocation.RowIndex).Cells("LATY_NUM").Value = _myDORVANEXMap.Position.Lat
            DataGridView1.Rows(mouseLocation.RowIndex).Cells("LONX_NUM").Value = _myDORVANEXMap.Position.Lng
        Else
            MsgBox("This function requires LATY_NUM and LONX_NUM to be part of the DGV...")
        End If

        'post the data to the MySQL DB
        'update the DB

        Try
            ' The save runs even when the coordinate columns were missing. The table is found by
            ' the name in FROM_STR_RT.Text, and EndCurrentEdit commits the pending grid edit into
            ' it before da.Update gets it, so the new coordinates are included.
            Dim dt = ds.Tables(FROM_STR_RT.Text)
            DataGridView1.BindingContext(dt).EndCurrentEdit()
            da.Update(dt)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub



#Region "DMD"
#End Region

    ''' <summary>
    ''' Empty; resizing needs no extra handling here.
    ''' </summary>
    Private Sub frmQueryGeneratorProd_Resize(sender As Object, e As EventArgs) Handles Me.Resize
    End Sub

End Class
