' Draws demographic demand areas from the D_POLYGONS table as coloured polygons on a GMap control,
' and holds smaller helpers for binding combo boxes, choosing a logo index and looking up
' translation or help text. The three map routines each turn an area (a given polygon, the
' rubber-band selection or the current view) into a WKT polygon, query the rows whose point lies
' inside it, parse each row's COORDS text into points, and add one filled polygon per row to the
' shared Demographics_Overlay_areas overlay. Display_DEMOG_AREAS only builds the view rectangle
' and passes it to Display_SOCIODEMOG_AREAS. A ToolStripProgressBar passed in by the caller shows
' progress while rows are drawn and is hidden at the end.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Imports System.Security.Cryptography
Imports System.Windows.Forms.DataVisualization.Charting

Imports System.Linq

Partial Public Module Utilities

    'FillCombo with a date field
    Public Sub FillComboBoxDate(Combo As ComboBox, tb As DataTable, FirstEmpty As Boolean, Optional Text As String = "")
        ' Builds a two-column table, ID and Display, both typed DateTime, and binds it to the
        ' combo. Columns of tb are copied by position (0 then 1), so tb must hold the value first
        ' and the display second, and rows keep tb's order.
        Dim datatable As New DataTable
        Dim datacolumn As DataColumn

        datacolumn = New DataColumn
        datacolumn.DataType = System.Type.GetType("System.DateTime")
        datacolumn.ColumnName = "ID"

        datatable.Columns.Add(datacolumn)

        datacolumn = New DataColumn
        datacolumn.DataType = System.Type.GetType("System.DateTime")
        datacolumn.ColumnName = "Display"

        datatable.Columns.Add(datacolumn)

        Dim datarow As System.Data.DataRow
        ' With FirstEmpty a leading row with a DBNull value goes in first, so the combo can show
        ' "no selection"; its display is DBNull unless Text is given.
        If FirstEmpty = True Then
            datarow = datatable.NewRow()
            datarow(0) = DBNull.Value
            If Text = "" Then
                datarow(1) = DBNull.Value
            Else
                datarow(1) = Text
            End If
            datatable.Rows.Add(datarow)
            datarow = Nothing
        End If

        Dim i As Integer = 0
        ' Any failure while copying rows or binding is only reported in a message box, and the
        ' combo is then left without this data source.
        Try
            While i < tb.Rows.Count
                datarow = datatable.NewRow()
                datarow(0) = tb.Rows(i).Item(0)
                datarow(1) = tb.Rows(i).Item(1)

                datatable.Rows.Add(datarow)
                datarow = Nothing

                i = i + 1
            End While
            Combo.DataSource = datatable
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"

        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the index in PhotoListName of the logo for Marca. An exact match of Marca plus
    ''' ".PNG" or ".BMP" returns at once; otherwise the index of the last fallback entry seen is
    ''' kept. When Prod = 3 the fallback is DefaultLogoTC; in all other cases it is DefaultLogo or
    ''' an entry named "MARKET". With no match at all, or a Nothing Marca, the result is 0.
    ''' </summary>
    Public Function Key_Num(Marca As String, Prod As Integer) As Integer
        Dim Ind, Salva As Integer
        Salva = 0
        If Marca Is Nothing Then Return Salva

        For Ind = 0 To PhotoListName.Length - 1
            'see if logo contains name of desired logo or default logo has logo name

            If (NZ(Marca, "DORVANEX").ToString & ".PNG").ToUpper = PhotoListName(Ind) Or
        (NZ(Marca, "DORVANEX").ToString & ".BMP").ToUpper = PhotoListName(Ind) Then
                Return Ind

            Else

                ' Nothing entries are skipped so that the ToUpper calls in the fallback checks
                ' below are never made on them.
                If PhotoListName(Ind) Is Nothing Then
                    Continue For
                Else
                    If Prod = 3 Then
                        If DefaultLogoTC.ToUpper = PhotoListName(Ind).ToUpper Then
                            Salva = Ind
                        End If
                    Else
                        If DefaultLogo.ToUpper = PhotoListName(Ind).ToUpper Then
                            Salva = Ind
                        Else
                            If PhotoListName(Ind).ToUpper = "MARKET" Then Salva = Ind
                        End If

                    End If

                End If
            End If
        Next

        Return Salva

    End Function
    ''' <summary>
    ''' Looks str up in tbTranslation and returns the first column of the first matching row,
    ''' trimmed. An empty input returns "". No match, a blank translation or any exception returns
    ''' str unchanged.
    ''' </summary>
    Public Function Translated_Str(str As String) As String

        Try
            Dim _Dview As DataView
            If str = "" Then Return ""

            _Dview = tbTranslation.DefaultView.Table.DefaultView
            ' Keys are matched upper-cased, and apostrophes are swapped for backticks so the value
            ' cannot end the quoted filter literal. For example, "it's" is filtered as [TEXT] =
            ' 'IT`S'. The filter is set on the table's default view and stays set after the
            ' function returns.
            _Dview.RowFilter = "[TEXT] = '" & str.ToUpper.Replace("'", "`") & "'"
            If _Dview.Count > 0 Then

                If NZ(_Dview(0).Row(0), "") = "" Then
                Else

                End If

                Return NZ(If(NZ(_Dview(0).Row(0), "").ToString.Trim.Length = 0, str, _Dview(0).Row(0).ToString.Trim), str)
            Else
                Return str

            End If
        Catch ex As Exception
            Return str
        End Try

    End Function
    ''' <summary>
    ''' Works like Translated_Str but reads tbHelp, so the same key-matching rules and fallbacks to
    ''' str apply.
    ''' </summary>
    Public Function Help_Str(str As String) As String

        Try
            Dim _Dview As DataView
            If str = "" Then Return ""

            _Dview = tbHelp.DefaultView.Table.DefaultView
            _Dview.RowFilter = "[TEXT] = '" & str.ToUpper.Replace("'", "`") & "'"
            If _Dview.Count > 0 Then

                If NZ(_Dview(0).Row(0), "") = "" Then
                Else

                End If

                Return NZ(If(NZ(_Dview(0).Row(0), "").ToString.Trim.Length = 0, str, _Dview(0).Row(0).ToString.Trim), str)
            Else
                Return str

            End If
        Catch ex As Exception
            Return str
        End Try

    End Function
    ''' <summary>
    ''' poly_pnts must already form a closed ring, with the last point equal to the first, because
    ''' the WKT is built from the points exactly as given. Found areas are added to whatever the
    ''' overlay already holds; nothing here clears it.
    ''' </summary>
    Public Sub Display_SOCIODEMOG_AREAS(poly_pnts As List(Of PointLatLng), myDORVANEX As GMapControl,
                                _myprgress As ToolStripProgressBar)
        Dim str, strSQL, txt As String
        Dim tb As DataTable

        Dim Color As Color
        Dim transparencia As Integer
        str = ""
        ' Writes points as "lat lng , " with the invariant culture so decimals always use a dot.
        ' Two points (1.5,2) and (3,4) give "1.5 2 , 3 4 , ", and trimming two characters leaves
        ' "1.5 2 , 3 4 ".
        For pntInd As Integer = 0 To poly_pnts.Count - 1
            str &= poly_pnts(pntInd).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & poly_pnts(pntInd).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , "
        Next
        str = Left(str, Len(str) - 2)

        ' The ring is written latitude first, matching point(LATY_NUM, LONX_NUM), so a row is
        ' returned when its stored point lies inside the polygon.
        strSQL = "Select DMD_ID, DMD_TXT, AUTO_CNT, MED_HH_INC_AMT, POPULATION_CNT, HSEHLD_CNT, COORDS " &
                " From D_POLYGONS   where  " &
                " ST_CONTAINS( ST_GEOMFROMTEXT('POLYGON(  (" & str & ")  " &
                 " )'), point( LATY_NUM, LONX_NUM)); "

        tb = queryDataTable(strSQL)
        ' A Nothing result from queryDataTable is reported as no areas found. An empty table still
        ' goes through the loop and just adds nothing.
        If tb Is Nothing Then
            MsgBox("uhm!, No demand areas found..." & vbCrLf & " Please check..")
            Exit Sub
        Else
            transparencia = 35
            With _myprgress
                .Visible = True
                .Value = 0
                ' The maximum is one more than the row count and Value is set to the row index, so
                ' the bar stops one step short of full before it is hidden.
                .Maximum = tb.Rows.Count + 1
            End With
            For Ind As Integer = 0 To tb.Rows.Count - 1
                Dim mHatchBrush As System.Drawing.Drawing2D.HatchBrush

                ' Median household income picks the fill colour. A null value counts as 0 and
                ' falls in the lowest band. A value between ranges, such as 2.5, matches no case
                ' and falls to the black Case Else with alpha 35.
                Select Case NZ(tb.Rows(Ind).Item("MED_HH_INC_AMT"), 0)
                    Case Is <= 2
                        Color = System.Drawing.Color.DarkGray : transparencia = 80
                    Case 3 To 4
                        Color = System.Drawing.Color.DarkBlue : transparencia = 80

                    Case 5 To 6
                        Color = System.Drawing.Color.DarkGreen : transparencia = 80

                    Case 7 To 8
                        Color = System.Drawing.Color.LightGoldenrodYellow : transparencia = 80

                    Case 9 To 10
                        Color = System.Drawing.Color.DarkOrange : transparencia = 80

                    Case 11 To 12
                        Color = System.Drawing.Color.Red : transparencia = 80

                    Case Is > 12
                        Color = System.Drawing.Color.DarkRed : transparencia = 80
                    Case Else
                        Color = System.Drawing.Color.Black : transparencia = 35

                End Select
                mHatchBrush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent10, System.Drawing.Color.Black, System.Drawing.Color.FromArgb(10, Color))
                mHatchBrush.Dispose()

                Dim MyPoints As New List(Of PointLatLng)
                Dim szSplit() As String
                ' COORDS is a comma-separated list of "lat lng" pairs. Each non-empty piece is
                ' split on a space and parsed with the invariant culture.
                Dim Pts() As Object = tb.Rows(Ind).Item("COORDS").Trim.split(", ")
                Try
                    For ptind As Integer = 0 To Pts.Length - 1
                        If Pts(ptind).trim().ToString.Length > 0 Then
                            szSplit = Pts(ptind).trim().split(" ")
                            MyPoints.Add(New PointLatLng(Double.Parse(szSplit(0), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(szSplit(1), System.Globalization.CultureInfo.InvariantCulture)))
                        End If
                    Next
                Catch ex As Exception
                    ' A parse error is shown with the row's DMD_ID. The polygon is still built
                    ' from the points parsed before the error.
                    MsgBox("DMD ID: " & NZ(tb.Rows(Ind).Item("DMD_ID"), 0) & "/" & ex.Message)
                End Try

                ' The polygon is named by DMD_ID, and its Tag holds multi-line text with the area
                ' name, population, households and autos. Fill alpha 80 of 255 gives roughly one
                ' third opacity.
                Dim polygon As New GMapPolygon(MyPoints, "polygon") With {
                    .Name = NZ(tb.Rows(Ind).Item("DMD_ID"), ""),
                    .Stroke = New Pen(Color.Black, 0.5F),
                    .Fill = New SolidBrush(Color.FromArgb(transparencia, Color)),
                    .Tag = NZ(tb.Rows(Ind).Item("DMD_TXT"), "") & vbLf & " POP: " & tb.Rows(Ind).Item("POPULATION_CNT") & vbLf &
                    "HHLD: " & tb.Rows(Ind).Item("HSEHLD_CNT") & vbLf &
                    "AUTOS: " & tb.Rows(Ind).Item("AUTO_CNT"),
                    .IsHitTestVisible = True}
                Demographics_Overlay_areas.Polygons.Add(polygon)
                _myprgress.Value = Ind

            Next
            ' The overlay is made visible only after all rows are added, and Refresh redraws the
            ' control.
            Demographics_Overlay_areas.IsVisibile = True
            _myprgress.Visible = False
            myDORVANEX.Refresh()
        End If

    End Sub
    '
    Public Sub Display_DEMOG_AREAS_4_BlueSquare(center_point As PointLatLng, myDORVANEX As GMapControl,
                                _myprgress As ToolStripProgressBar)
        Dim str, strSQL, txt As String
        Dim tb As DataTable
        Dim Color As Color
        Dim transparencia As Integer
        Dim VMysql = New Nullable(Of GMap.NET.RectLatLng)()

        VMysql = New Nullable(Of GMap.NET.RectLatLng)(myDORVANEX.SelectedArea)

        ' An empty selection shows a hint and stops before anything on the overlay changes.
        If VMysql.Value.IsEmpty Then
            System.Windows.Forms.MessageBox.Show("Select desired map area by holding Shift and dragging", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The overlay is hidden while polygons are added and shown again at the end.
        Demographics_Overlay_areas.IsVisibile = False
        Dim MyPoints As New List(Of PointLatLng)

        ' The four corners run top-left, bottom-left, bottom-right and top-right, since Lat is the
        ' top edge and HeightLat extends downward. For example, Lat 10, Lng 20, HeightLat 2 and
        ' WidthLng 3 give (10,20), (8,20), (8,23) and (10,23).
        MyPoints.Add(New PointLatLng(Double.Parse(myDORVANEX.SelectedArea.Lat), Double.Parse(myDORVANEX.SelectedArea.Lng)))
        MyPoints.Add(New PointLatLng(Double.Parse(myDORVANEX.SelectedArea.Lat - myDORVANEX.SelectedArea.HeightLat), Double.Parse(myDORVANEX.SelectedArea.Lng)))
        MyPoints.Add(New PointLatLng(Double.Parse(myDORVANEX.SelectedArea.Lat - myDORVANEX.SelectedArea.HeightLat), Double.Parse(myDORVANEX.SelectedArea.Lng + myDORVANEX.SelectedArea.WidthLng)))
        MyPoints.Add(New PointLatLng(Double.Parse(myDORVANEX.SelectedArea.Lat), Double.Parse(myDORVANEX.SelectedArea.Lng + myDORVANEX.SelectedArea.WidthLng)))

        ' The WKT repeats corner 0 at the end so the ring is closed.
        strSQL = "Select DMD_ID, DMD_TXT, AUTO_CNT, MED_HH_INC_AMT, POPULATION_CNT, HSEHLD_CNT, COORDS " &
                " From D_POLYGONS   where  " &
                " ST_CONTAINS( ST_GEOMFROMTEXT('POLYGON(  (" & MyPoints.Item(0).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & MyPoints.Item(0).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " &
                MyPoints.Item(1).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & MyPoints.Item(1).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " &
                 MyPoints.Item(2).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & MyPoints.Item(2).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " &
                  MyPoints.Item(3).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & MyPoints.Item(3).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & " , " &
                  MyPoints.Item(0).Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & MyPoints.Item(0).Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")   )'), point( LATY_NUM, LONX_NUM)); "

        tb = queryDataTable(strSQL)
        If tb Is Nothing Then
            MsgBox("uhm!, No demand areas found..." & vbCrLf & " Please check..")
            Exit Sub
        Else
            transparencia = 35
            With _myprgress
                .Visible = True
                .Value = 0
                .Maximum = tb.Rows.Count + 1
            End With
            For Ind As Integer = 0 To tb.Rows.Count - 1
                Dim mHatchBrush As System.Drawing.Drawing2D.HatchBrush

                ' The same income bands as Display_SOCIODEMOG_AREAS, including the Case Else for
                ' values between ranges, but with lighter colours and alpha.
                Select Case NZ(tb.Rows(Ind).Item("MED_HH_INC_AMT"), 0)
                    Case Is <= 2
                        Color = System.Drawing.Color.Gray : transparencia = 35
                    Case 3 To 4
                        Color = System.Drawing.Color.Blue : transparencia = 35

                    Case 5 To 6
                        Color = System.Drawing.Color.Green : transparencia = 35

                    Case 7 To 8
                        Color = System.Drawing.Color.Yellow : transparencia = 35

                    Case 9 To 10
                        Color = System.Drawing.Color.DarkOrange : transparencia = 50

                    Case 11 To 12
                        Color = System.Drawing.Color.Red : transparencia = 50

                    Case Is > 12
                        Color = System.Drawing.Color.DarkRed : transparencia = 50
                    Case Else
                        Color = System.Drawing.Color.Black : transparencia = 35

                End Select
                mHatchBrush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Percent10, System.Drawing.Color.Black, System.Drawing.Color.FromArgb(10, Color))
                mHatchBrush.Dispose()
                Dim polyPoints As New List(Of PointLatLng)
                Dim szSplit() As String
                Dim Pts() As Object = tb.Rows(Ind).Item("COORDS").Trim.split(", ")
                Try
                    For ptind As Integer = 0 To Pts.Length - 1
                        If Pts(ptind).trim().ToString.Length > 0 Then
                            szSplit = Pts(ptind).trim().split(" ")
                            polyPoints.Add(New PointLatLng(Double.Parse(szSplit(0), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(szSplit(1), System.Globalization.CultureInfo.InvariantCulture)))
                        End If
                    Next
                Catch ex As Exception
                    MsgBox("DMD ID: " & NZ(tb.Rows(Ind).Item("DMD_ID"), 0) & "/" & ex.Message)
                End Try

                ' Here the Tag puts the area name and population on one line, with households and
                ' autos on the next lines.
                Dim polygon As New GMapPolygon(polyPoints, "polygon") With {
                    .Name = NZ(tb.Rows(Ind).Item("DMD_ID"), ""),
                    .Stroke = New Pen(Color.Black, 0.5F),
                    .Fill = New SolidBrush(Color.FromArgb(transparencia, Color)),
                    .Tag = NZ(tb.Rows(Ind).Item("DMD_TXT"), "") & " POP: " & tb.Rows(Ind).Item("POPULATION_CNT") & vbCrLf &
                    "HHLD: " & tb.Rows(Ind).Item("HSEHLD_CNT") & vbCrLf &
                    "AUTOS: " & tb.Rows(Ind).Item("AUTO_CNT"),
                    .IsHitTestVisible = True}
                Demographics_Overlay_areas.Polygons.Add(polygon)
                _myprgress.Value = Ind

            Next
            Demographics_Overlay_areas.IsVisibile = True
            _myprgress.Visible = False
            myDORVANEX.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Used to load the market's demand areas: the D_POLYGONS areas inside the
    ''' map's current view, drawn as Display_SOCIODEMOG_AREAS draws them.
    ''' </summary>
    Public Sub Display_DEMOG_AREAS(center_point As PointLatLng, myDORVANEX As GMapControl,
                                _myprgress As ToolStripProgressBar)
        ' The view rectangle becomes five points, with the fifth repeating the first so the ring
        ' passed on is closed.
        Dim v As RectLatLng = myDORVANEX.ViewArea
        Display_SOCIODEMOG_AREAS(New List(Of PointLatLng) From {New PointLatLng(v.Lat, v.Lng), New PointLatLng(v.Lat - v.HeightLat, v.Lng),
            New PointLatLng(v.Lat - v.HeightLat, v.Lng + v.WidthLng), New PointLatLng(v.Lat, v.Lng + v.WidthLng), New PointLatLng(v.Lat, v.Lng)}, myDORVANEX, _myprgress)
    End Sub

End Module
