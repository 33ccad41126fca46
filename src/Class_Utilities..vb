' Loads outlet rows from the OUTL table into the shared dt_OUTL table and uses them to fill an
' autocomplete table and a toolbar combo box. For each outlet with a latitude, it places an image
' marker on Outlet_Overlay and, outside the JP survey mode, draws a coloured square through
' Outlet_Square_Theme. Brand and status pick the marker image through Key_Num and the image list,
' while TYPE_OF_OPERATION and volume pick the square colour. dt_OUTL and both overlays are cleared
' first, so each call rebuilds the map rather than adding to it. A second routine keeps a single
' logo marker on the objects overlay, offset from a point by an amount scaled to the zoom level.
Imports MySql.Data.MySqlClient
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips

Partial Public Module Utilities

    ''' <summary>
    ''' The SQL column names come from Active_Product, while the autocomplete brand and the marker
    ''' brand are read through act_prod, so those columns exist only when both refer to the same
    ''' product.
    ''' </summary>
    Sub Load_Dt_OUTL_Markers(ByVal act_prod As Integer, ByRef tbAutoComplete As DataTable, ByRef cboOutlets As ToolStripComboBox, ByVal ImageList1 As ImageList, Optional ByVal Get_OUTL_Select As String = "")
        If dt_OUTL IsNot Nothing Then dt_OUTL.Rows.Clear()
        If Outlet_Overlay.Markers.Count > 0 Then Outlet_Overlay.Markers.Clear()
        If objectsSquare.Markers.Count > 0 Then objectsSquare.Markers.Clear()
        ' For example, with ShowClosedOUTL off, a stored filter of X=1 and Active_Product 2, the
        ' clause becomes " Where X=1 And OUTL.P2_OFFR_ANS=1", which hides outlets whose offer
        ' answer is not 1.
        If My.Settings.ShowClosedOUTL And My.Settings.OUTL_FILTER <> "" Then
            OUTL_FILTER = "Where " + My.Settings.OUTL_FILTER
        ElseIf My.Settings.ShowClosedOUTL And My.Settings.OUTL_FILTER = "" Then
            OUTL_FILTER = ""
        ElseIf Not My.Settings.ShowClosedOUTL And My.Settings.OUTL_FILTER <> "" Then
            OUTL_FILTER = " Where " + My.Settings.OUTL_FILTER + " And OUTL.P" & Active_Product & "_OFFR_ANS=1"
        Else
            OUTL_FILTER = " Where OUTL.P" & Active_Product & "_OFFR_ANS=1"
        End If

        ' The JP survey query ignores OUTL_FILTER, loads every outlet and always selects
        ' TYPE_BUSINESS_LK.
        If app_for_JPsurvey Then
            dt_OUTL = BD.queryDataTable("Select outl_id, Concat(outl_id,' / ',outl_name) as Name, outl_name, p" & Active_Product & "_br_name,TYPE_OF_OPERATION, p" & Active_Product & "_offr_ans, p" & Active_Product & "_vol, " & " laty_num ,lonx_num,TYPE_BUSINESS_LK " & "From OUTL Order by outl_id;")
        Else
            ' Type_Business_LK is selected only for JPCST, the only model whose marker code below
            ' reads that column.
            Dim TYPE_BUSINESS_LK As String = "" : If Model = "JPCST" Then TYPE_BUSINESS_LK = " ,Type_Business_LK "
            Dim sqlQRY As String = "Select outl_id, Concat(outl_id,' / ',outl_name) as Name, outl_name, p" & Active_Product & "_br_name,TYPE_OF_OPERATION, p" & Active_Product & "_offr_ans, p" & Active_Product & "_vol," &
                "laty_num ,lonx_num " & TYPE_BUSINESS_LK & " From OUTL  " & OUTL_FILTER & "  Order by OUTL_ID;"
            dt_OUTL = BD.queryDataTable(sqlQRY)
        End If
        ' The autocomplete table is rebuilt with two string columns: "word" holds "id / name" and
        ' "brand" holds the product's brand name.
        If tbAutoComplete IsNot Nothing Then
            tbAutoComplete.Clear()
            tbAutoComplete.Columns.Clear()
        End If


        Dim col As DataColumn = New DataColumn()
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "word"
        tbAutoComplete.Columns.Add(col)
        col = Nothing
        col = New DataColumn()
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "brand"
        tbAutoComplete.Columns.Add(col)
        Dim dv = New DataView(dt_OUTL) With {.Sort = "OUTL_ID Asc"}
        ' The combo box is filled from the whole query result, including outlets that get no
        ' marker because they have no latitude.
        FillStripComboBox(cboOutlets, dt_OUTL, False, "")
        If Model = "JPCST" Then

        Else
            ' Product 3 falls back to the gas-station logo, and every other non-JPCST product
            ' falls back to the white flag.
            If Active_Product = 3 Then
                DefaultLogo = "CVS_GAS.PNG"
            Else
                DefaultLogo = "WHITE FLAG.PNG"
            End If
        End If

        ' indexX counts only plotted outlets, so it gives a marker's position among the markers,
        ' not its row index in dt_OUTL.
        Dim indexX As Integer = 0
        Dim Brand As String = "..."
        For inx As Integer = 0 To dt_OUTL.Rows.Count - 1
            Dim row As DataRow = dt_OUTL.Rows(inx)
            Dim rowAutoComplete As DataRow = tbAutoComplete.NewRow
            rowAutoComplete(0) = (row("OUTL_ID") & " / " & NZ(row("OUTL_NAME"), "")).ToString
            rowAutoComplete(1) = NZ(row("P" & act_prod & "_BR_Name"), "").ToString
            tbAutoComplete.Rows.Add(rowAutoComplete)

            ' sBar is the image key. Operation types 6 and 7 override the brand. Otherwise the
            ' brand is used when the offer answer is 1, and NOT_AVAILABLE when it is not. Models
            ' other than JPCST and LAGAS leave it empty.
            Dim sBar As String = ""
            If IsDBNull(row("LATY_NUM")) = False Then
                If Model = "JPCST" Then
                    Select Case NZ(row("TYPE_OF_OPERATION"), 0)
                        Case 6 : sBar = "UNDER CONSTRUCTION"
                        Case 7 : sBar = "NOT_AVAILABLE"
                        Case Else : If row("p" & act_prod & "_offr_ans") = 1 Then sBar = NZ(row("p" & act_prod & "_br_name"), "") Else sBar = "NOT_AVAILABLE"
                    End Select
                ElseIf Model = "LAGAS" Then
                    Select Case NZ(row("TYPE_OF_OPERATION"), 0)
                        Case 6 : sBar = "UNDER CONSTRUCTION"
                        Case 7 : sBar = "NOT INCLUDED"
                        Case Else : If row("p" & act_prod & "_offr_ans") = 1 Then sBar = NZ(row("p" & act_prod & "_br_name"), "") Else sBar = "NOT_AVAILABLE"
                    End Select
                End If

                Dim ImgMarkerF As Image
                If Model = "JPCST" Then
                    ' A JPCST outlet whose key maps to the CVS image and whose business type is 3
                    ' is drawn with SUPER.PNG from the logos folder instead of the image list.
                    If PhotoListName(Key_Num(sBar, Active_Product)) = "CVS.PNG" And
                        NZ(row("TYPE_BUSINESS_LK"), 0) = 3 Then
                        ImgMarkerF = Image.FromFile(Logos_Dir & "SUPER.PNG")
                    Else
                        ImgMarkerF = ImageList1.Images(Key_Num(sBar, Active_Product))
                    End If
                Else
                    ' Outside JPCST, a WHITE FLAG brand on product 3 is shown with the CVS_GAS
                    ' image, which matches the default logo chosen above.
                    If sBar.ToUpper = "WHITE FLAG" And Active_Product = 3 Then
                        ImgMarkerF = ImageList1.Images(Key_Num("CVS_GAS", Active_Product))
                    Else
                        ImgMarkerF = ImageList1.Images(Key_Num(sBar, Active_Product))
                    End If
                End If

                Dim blackBrush As Brush = Brushes.Blue
                Dim greenBrush As Brush = New SolidBrush(Color.FromArgb(30, 0, 0, 255))
                Dim font As Font = New Font("Times New Roman", 10.0F, FontStyle.Bold)
                Dim marker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(row("LATY_NUM"), row("LONX_NUM")), ImgMarkerF, True)
                With marker
                    .Size = New Size(19, 19)

                    If Market_Name Like "*PUERTO*" Then
                    End If
                    .IsVisible = True
                    ' The tag has the form "OUTLET|id|index". For example, outlet 1234 plotted
                    ' first gets "OUTLET|1234|0", so click handlers can split it on "|".
                    .Tag = "OUTLET|" & row("OUTL_ID") & "|" & indexX.ToString
                    .ToolTip = New GMapRoundedToolTip(marker)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    .ToolTipText = row("OUTL_ID") & " | " & row("OUTL_Name")

                    If .ToolTipText.Length > 0 Then
                        With marker.ToolTip
                            .Font = font
                            .Foreground = New SolidBrush(Color.Blue)
                            .Stroke = Pens.Blue
                            .Fill = New SolidBrush(Color.WhiteSmoke)
                            .TextPadding = New Size(1, 1)
                        End With
                    End If
                End With

                Outlet_Overlay.Markers.Add(marker)

                ' Red is the starting colour. In the TYPE_OF_OPERATION branch, types 1–4 map to
                ' blue, black, red and fuchsia, types 5–7 map to WhiteSmoke and set the
                ' white-border flag, and any other value maps to pink.
                Dim Color_Background As Color = Color.Red
                Dim TsWhiteBorder As Boolean = False
                Dim Vol As Integer = NZ(row("P" & Active_Product & "_VOL"), 0)
                Dim Field_Name As String = ""
                If Model = "" And (_AppID = Utilities.AppID.Analyzer Or _AppID = Utilities.AppID.Survey) Then
                    Field_Name = ""

                    Select Case NZ(row(Field_Name), 0)
                        Case 0, 2 : Color_Background = Color.Red
                        Case 1 : Color_Background = Color.DarkBlue
                        Case Else : Color_Background = Color.Pink
                    End Select
                Else
                    Field_Name = "TYPE_OF_OPERATION"

                    Select Case NZ(row(Field_Name), 0)
                        Case 1 : Color_Background = Color.Blue
                        Case 2 : Color_Background = Color.Black
                        Case 3 : Color_Background = Color.Red
                        Case 4 : Color_Background = Color.Fuchsia
                        Case 5, 6, 7 : Color_Background = Color.WhiteSmoke : TsWhiteBorder = True
                        Case Else : Color_Background = Color.Pink
                    End Select
                End If
                ' Volume overrides the type colour. For example, a type 1 outlet with a null or
                ' zero volume is drawn yellow, not blue.
                If Vol <= 0 Then Color_Background = Color.Yellow

                ' In JP survey mode only the image marker is drawn, with no coloured square.
                If app_for_JPsurvey Then

                Else
                    Outlet_Square_Theme(New PointLatLng(row("LATY_NUM"), row("LONX_NUM")), "", Color_Background, NZ(row("OUTL_ID"), ""), NZ(row("OUTL_NAME"), ""), 23, 0)
                End If
                indexX += 1
            Else
            End If
        Next
        ' The combo box's drop-down is adjusted once, after all rows are processed.
        set_dropdownwith(cboOutlets)
    End Sub

    ''' <summary>
    ''' The offset halves with each zoom level. At zoom 1 the logo sits 0.1 degrees south and 20
    ''' degrees east of ptr, and at zoom 3 it sits 0.025 south and 5 east.
    ''' </summary>
    Sub Draw_DORVANEX_LOGO(ptr As PointLatLng, _zoom As Integer)
        ' Any exception, such as a missing image file, is swallowed, so the routine then ends
        ' without placing a logo.
        Try
            Dim bolFound As Boolean = False
            If objects.Markers.Count > 0 Then
                For i = 0 To objects.Markers.Count - 1
                    ' The logo is found by its tag and moved, so repeated calls on pan or zoom do
                    ' not stack duplicate logos.
                    If NZ(objects.Markers(i).Tag(), "") = "BCGMAPLOGO" Then
                        objects.Markers(i).Position = New PointLatLng(ptr.Lat - 0.1 / Math.Pow(2, _zoom - 1), ptr.Lng + 20 / Math.Pow(2, _zoom - 1))
                        bolFound = True
                    End If
                Next
            End If

            If bolFound = False Then
                Dim bt As Bitmap
                ' The Analyzer logo is loaded by a relative file name, which resolves against the
                ' current working directory, while other applications load theirs from Logos_Dir.
                If _AppID = Utilities.AppID.Analyzer Then
                    bt = Image.FromFile("Analyzer.bmp")
                Else
                    bt = Image.FromFile(Logos_Dir & "Planner.jpg")
                End If
                Dim Marker As GMapMarker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(ptr.Lat - 0.1 / Math.Pow(2, _zoom - 1), ptr.Lng + 20 / Math.Pow(2, _zoom - 1)),
                            bt, False)
                objects.Markers.Add(Marker)
                With Marker
                    ' This tag is what the search above matches, so later calls move this marker
                    ' instead of adding another.
                    .Tag = "BCGMAPLOGO"
                    .Size = New Size(40, 30)
                    .IsVisible = True
                End With
            End If

        Catch ex As Exception
        End Try
    End Sub

End Module
