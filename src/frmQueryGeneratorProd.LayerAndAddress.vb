' These handlers on the query form act on the rows ticked in the "Selected_Item" column of
' DataGridView1 and on the shared map overlay objectsMark. Creating a layer adds an image marker
' and an outlet square for each ticked row. The address search geocodes the first ticked row that
' has an address and centres the map there. Saving commits grid edits and writes the bound table
' back through the data adapter. The highway handler walks one highway's outlets in route order
' and stores the driving distance from each outlet to the one before it.
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports ZALLALIA.MYBCG.NET
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips

Partial Public Class frmQueryGeneratorProd
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Ticked rows are counted first, so the user is warned and nothing is drawn when no row is
    ''' ticked.
    ''' </summary>
    Private Sub CreateLayerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreateLayerToolStripMenuItem.Click
        Try
            Dim SelectedRows As Integer = 0
            For Each dataGridRow As DataGridViewRow In DataGridView1.Rows
                Dim selectedRow As Boolean = dataGridRow.Cells("Selected_Item").Value
                If selectedRow = True Then SelectedRows = SelectedRows + 1
            Next
            If SelectedRows = 0 Then
                MsgBox("You must select at least one row to create a new layer...")
                Exit Sub
            End If

            ' Numbers the ticked rows from 0 in grid order. The number ends up in each marker's
            ' Tag.
            Dim POINT_NUM As Integer = 0
            Dim Bitmap_01 As Image = New Bitmap(300, 100)
            Bitmap_01.Dispose()
            Bitmap_01 = Image.FromFile(Logos_Dir & "PUMA.png")
            Dim Graphics_01 As Graphics = Graphics.FromImage(Bitmap_01)
            Dim Arrow_Image As Image = Image.FromFile(Logos_Dir & "arrowGreen.png")
            Graphics_01.DrawImage(Arrow_Image, New Point(1, 1))
            Graphics_01.Dispose()
            Arrow_Image.Dispose()
            Bitmap_01.Dispose()
            ' A value of 0 here also means "no matching column was found"; see the check on
            ' BRAND_Column below.
            Dim BRAND_Column As Integer = 0
            Dim DATA_Column As Integer = 0
            For col = 0 To DataGridView1.Columns.Count - 1
                ' The names are compared after ToUpper, so the match ignores case. The first
                ' matching column wins.
                If DataGridView1.Columns(col).Name.ToUpper = "MARCA" Or
                    DataGridView1.Columns(col).Name.ToUpper = "BRAND" Or
                    DataGridView1.Columns(col).Name.ToUpper = "P1_BR_NAME" Or
                    DataGridView1.Columns(col).Name.ToUpper = "BR_NAME" Then
                    BRAND_Column = col
                    Exit For
                End If
            Next

            For col = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(col).Name.ToUpper = "DATA" Or DataGridView1.Columns(col).Name.ToUpper = "VARIABLES" Then
                    DATA_Column = col
                    Exit For
                End If
            Next

            ' Each colour image is loaded once, before the loop. Every marker of that colour
            ' shares the same Bitmap instance.
            Dim Blue_Image As Bitmap = TryCast(Image.FromFile(Logos_Dir & "blue.png"), Bitmap)
            Dim Gray_Image As Bitmap = TryCast(Image.FromFile(Logos_Dir & "gray_small.png"), Bitmap)
            Dim Green_Image As Bitmap = TryCast(Image.FromFile(Logos_Dir & "green.png"), Bitmap)
            Dim Yellow_Image As Bitmap = TryCast(Image.FromFile(Logos_Dir & "yellow.png"), Bitmap)
            Dim Orange_Image As Bitmap = TryCast(Image.FromFile(Logos_Dir & "orange.png"), Bitmap)
            Dim Red_Image As Bitmap = TryCast(Image.FromFile(Logos_Dir & "red.png"), Bitmap)
            Dim Black_Image As Bitmap = TryCast(Image.FromFile(Logos_Dir & "black_small.png"), Bitmap)


            For Each dataGridRow As DataGridViewRow In DataGridView1.Rows
                Dim selectedRow As Boolean = dataGridRow.Cells("Selected_Item").Value
                If selectedRow = True Then

                    Dim Icon_Size As Integer = 34
                    Dim Bitmap_01_flag As Boolean = False

                    ' Markers are drawn only when the brand column sits at an index above 0. A
                    ' brand column in position 0 leaves BRAND_Column at 0, so no row is drawn.
                    If BRAND_Column > 0 Then Bitmap_01_flag = True
                    If Bitmap_01_flag = True Then

                        Dim Brand As String = ""
                        Dim Data As String = ""

                        If BRAND_Column > 0 Then
                            Brand = NZ(dataGridRow.Cells(BRAND_Column).Value, "")
                            ' A row with an empty brand cell falls back to the green symbol.
                            If Brand.Length = 0 Then Brand = "GREEN"
                        Else
                            Brand = NZ(dataGridRow.Cells("p1_br_name"), "")
                        End If

                        If DATA_Column > 0 Then
                            Data = NZ(dataGridRow.Cells(DATA_Column).Value, "")
                        Else
                            Data = ""
                        End If

                        Dim Symbol_Image As Bitmap

                        ' Brands that name a colour pick the matching preloaded image; for
                        ' example, "Red" becomes "RED" and selects Red_Image. Any other brand is
                        ' turned into an index with Key_Num together with Active_Product, and that
                        ' index picks an image from photoList.
                        If Brand.ToUpper = "GREEN" Then
                            Symbol_Image = Green_Image
                        ElseIf Brand.ToUpper = "BLUE" Then
                            Symbol_Image = Blue_Image
                        ElseIf Brand.ToUpper = "YELLOW" Then
                            Symbol_Image = Yellow_Image
                        ElseIf Brand.ToUpper = "ORANGE" Then
                            Symbol_Image = Orange_Image
                        ElseIf Brand.ToUpper = "RED" Then
                            Symbol_Image = Red_Image

                        ElseIf Brand.ToUpper = "BLACK" Then
                            Symbol_Image = Black_Image
                        ElseIf Brand.ToUpper = "GRAY" Then
                            Symbol_Image = Gray_Image
                        Else
                            Dim num As Integer = Key_Num(Brand, Active_Product)
                            Symbol_Image = photoList.Images(num)
                        End If

                        ' LATY_NUM supplies the latitude and LONX_NUM the longitude. Both cell
                        ' values are converted implicitly to Double.
                        Dim marker As GMapMarker = New GMapMarkerImage(New PointLatLng(dataGridRow.Cells("LATY_NUM").Value, dataGridRow.Cells("LONX_NUM").Value), Symbol_Image, False)

                        With marker
                            .Size = New Size(25, 25)
                            .IsVisible = True
                            ' The Tag has the form "TEMP|data|n". For example, the third ticked
                            ' row with data "X" gets "TEMP|X|2".
                            .Tag = "TEMP|" & Data & "|" & POINT_NUM.ToString
                            .ToolTip = New GMapRoundedToolTip(marker)
                            .ToolTipMode = MarkerTooltipMode.OnMouseOver
                            .ToolTipText = dataGridRow.Cells("OUTL_Name").Value & vbCrLf & dataGridRow.Cells("OUTL_ID").Value
                        End With
                        objectsMark.Markers.Add(marker)

                        Dim Outlet_Color As System.Drawing.Color

                        Outlet_Color = Color.Blue

                        ' Each drawn row also gets an outlet square at the same point, drawn in
                        ' blue with icon size 34 and labelled with the outlet ID and name.
                        Outlet_Square_Theme(New PointLatLng(dataGridRow.Cells("LATY_NUM").Value, dataGridRow.Cells("LONX_NUM").Value),
                                            "",
                                            Outlet_Color,
                                            NZ(dataGridRow.Cells("OUTL_ID").Value, ""),
                                            NZ(dataGridRow.Cells("OUTL_NAME").Value, ""), Icon_Size, 0)
                    End If

                    ' The counter advances for every ticked row, inside the selection check,
                    ' whether or not a marker was drawn.
                    POINT_NUM = POINT_NUM + 1
                End If
            Next
            ' The map is refreshed once, after all markers have been added, rather than once per
            ' marker.
            _myDORVANEXMap.Refresh()

        Catch ex As Exception
            ' Any failure stops the loop. Markers already added stay on the overlay, and the
            ' success message is not shown.
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        MessageBox.Show("New Layer has been created...")
    End Sub
    Private Sub frmQueryGeneratorProd_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Pressing F1 opens the help address with the system's default handler for it. A failure
        ' to start it only shows a message.
        If e.KeyCode = Keys.F1 Then
            Try
                Dim DIR_ As String = "https://planner-help.example/Planner/HELP/"
                System.Diagnostics.Process.Start(DIR_)
            Catch ex As Exception
                MsgBox("Help could not be initialized.")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Only the first ticked row with a non-empty address is geocoded. Exit Sub then returns, so
    ''' "Search concluded" appears only when no ticked row has an address.
    ''' </summary>
    Private Sub TS_MENU_Find_ADDRESS_Click(sender As Object, e As EventArgs) Handles TS_MENU_Find_ADDRESS.Click
        Try
            TS_StatusLabel1.Text = "Search starts..."

            For Each dataGridRow As DataGridViewRow In DataGridView1.Rows
                Dim selectedRow As Boolean = dataGridRow.Cells("Selected_Item").Value
                If selectedRow = True Then
                    If Convert.ToString(dataGridRow.Cells("Address").Value).Length <> 0 Then
                        Dim pResult As String = Geocode.GetLatLon(dataGridRow.Cells("Address").Value)
                        ' GetLatLon's result is expected as "lat,lon", for example "40.4,-3.7". If
                        ' there is no comma, _text(1) throws, and the catch below reports the
                        ' error.
                        Dim _text As String() = pResult.Split(New Char() {","c})
                        ' The invariant culture makes "." the decimal separator, whatever the
                        ' user's locale.
                        Dim lat1 As Double = Double.Parse(_text(0), CultureInfo.InvariantCulture)
                        Dim lon1 As Double = Double.Parse(_text(1), CultureInfo.InvariantCulture)
                        CenterMap(lat1, lon1)
                        Dim marker As GMarkerGoogle = New GMarkerGoogle(New PointLatLng(Double.Parse(_text(0), CultureInfo.InvariantCulture),
                                                                                        Double.Parse(_text(1), CultureInfo.InvariantCulture)),
                                                                                        GMarkerGoogleType.green)
                        marker.ToolTipText = dataGridRow.Cells("Address").Value
                        objectsMark.Markers.Add(marker)
                        Exit Sub
                    End If
                End If
            Next

            TS_StatusLabel1.Text = "Search concluded..."

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Moves the map's centre to the given point; the zoom is left as it is.
    ''' </summary>
    Private Sub CenterMap(lat As Double, lng As Double)

        _myDORVANEXMap.Position = New PointLatLng(lat, lng)

    End Sub
    ''' <summary>
    ''' Writes the grid's changes to the DataTable named in FROM_STR_RT.Text back to the database
    ''' through da.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object,
                                                       ByVal e As System.EventArgs) Handles TS_MANU_SAVE_TABLE.Click
        TS_StatusLabel1.Text = ""
        Dim Table As DataTable
        Try

            Table = ds.Tables(FROM_STR_RT.Text)
            ' Ends any edit still open on the current row. Without this, the row being typed into
            ' would not yet be in the table when da.Update runs.
            Me.DataGridView1.BindingContext(Table).EndCurrentEdit()
            da.Update(Table)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The status text is set only after the update succeeds. On an error it stays empty.
        TS_StatusLabel1.Text = "Table Has been saved..."
    End Sub
    Private Sub TS_MENU_HIGHWAY_Click(sender As Object, e As EventArgs) Handles TS_MENU_HIGHWAY.Click
        Try
            Dim dt As DataTable
            ' Fetches the outlets on highway 3, side 1, ordered by RELATIVE_POSITION, so that
            ' consecutive rows are neighbours along the road.
            dt = BD.QueryView("Select OUTL.OUTL_ID ,OUTL.OUTL_NAME, OUTL.P1_BR_NAME, OUTL.OUTL_NAME, MUNICIPIO, Departamento, HIGHWAY_OUTL.RELATIVE_POSITION, OUTL.LADO, OUTL.LATY_NUM " &
                              " From HIGHWAY_OUTL Inner Join OUTL on OUTL.OUTL_ID=HIGHWAY_OUTL.OUTL_ID " &
                              " Where(HIGHWAY_OUTL.HIGHWAY_ID = 3 And Side = 1) " &
                              " Order by RELATIVE_POSITION ")


            ' The loop starts at 1 so that each outlet is paired with the one before it. The first
            ' outlet gets no distance, and with fewer than two rows the loop does not run at all.
            For I = 1 To dt.Rows.Count - 1
                Dim dt1 As DataTable
                ' The coordinates of each outlet in the pair are read with a separate query keyed
                ' on OUTL_ID.
                dt1 = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL_ID=" & dt.Rows(I).Item("OUTL_ID"))

                Dim dt2 As DataTable
                dt2 = BD.QueryView("select laty_num, lonx_num from OUTL where OUTL_ID=" & dt.Rows(I - 1).Item("OUTL_ID"))
                ' The route runs from the previous outlet (Start) to the current one (final).
                Dim Start As PointLatLng = New PointLatLng(dt2.Rows(0).Item(0), dt2.Rows(0).Item(1))
                Dim final As PointLatLng = New PointLatLng(dt1.Rows(0).Item(0), dt1.Rows(0).Item(1))

                Dim direction As GDirections = Nothing
                Dim dirStatus As DirectionsStatusCode

                GMapProviders.GoogleMap.ApiKey = "YOUR_GOOGLE_MAPS_API_KEY"

                ' GetDirections fills direction through its first argument and returns a status
                ' code.
                dirStatus = GMapProviders.GoogleMap.GetDirections(direction, Start, final, False, False, False, True, True)


                ' A status other than OK skips the update and leaves the outlet's stored
                ' DISTANCE_PREV unchanged. The distance is written to the later outlet of the
                ' pair.
                If dirStatus = DirectionsStatusCode.OK Then
                    ' When TA_UNIT is "KM" the DistanceValue is divided by 1000 and rounded to 3
                    ' places. Otherwise it is divided by 1609.344 and rounded to 3 places, so 5000
                    ' gives 3.107. IIf evaluates both branches, so both divisions always run.
                    BD.QueryUpdate("Update HIGHWAY_OUTL " & "SET HIGHWAY_OUTL.DISTANCE_PREV =" &
                    Convert.ToString(IIf(My.Settings.TA_UNIT = "KM",
                    DORVANEXRound(direction.DistanceValue / 1000, 3),
                    DORVANEXRound(direction.DistanceValue / 1609.344, 3)), CultureInfo.InvariantCulture) & " Where OUTL_ID=" & dt.Rows(I).Item("OUTL_ID") & "; ")
                End If



            Next
            ' An exception ends the loop early. Updates already written for earlier pairs remain,
            ' and "Finished" is not shown.
            MsgBox("Finished")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
