' Builds a map layer from the grid's selected rows, colors negative numbers in the grid, and
' re-highlights SQL tokens in the select and from text boxes as the user types. The layer handler
' reuses an empty temporary overlay or adds a new one, then adds one image marker per selected
' row. It relies on form state: the map control, the counter II used in marker tags and error
' messages, focusIn for the clause box last left, and _Occurences, which is reset before each
' FindAll call. Highlighting works by saving the caret, running FindAll per token, then restoring
' the caret, color and font.
Imports GMap.NET.WindowsForms
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports MySqlBackup
Imports System.ComponentModel.Design
Imports System.Drawing.Color

Partial Public Class Frm_NewQuery
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Puts one marker per selected grid row onto a temporary overlay, then refreshes the map. Each
    ''' marker's image comes from the brand column's value and its tooltip from a label column or
    ''' from the outlet name and ID.
    ''' </summary>
    Private Sub TS_BTN_CREATE_LAYER_Click(sender As Object, e As EventArgs) Handles TS_BTN_CREATE_LAYER.Click
        Dim K As Integer
        Dim MyImage As Image
        Dim DBox_Num As Integer
        Dim LoadedImages As New List(Of Image)
        Dim UsedImages As New List(Of Image)

        Try
            K = 0

            ' This first pass only counts selected rows, so that nothing is loaded or created when
            ' the selection is empty.
            For Each row As DataGridViewRow In Me.DataGridView1.Rows()
                Dim LR_Selected As Boolean = row.Cells("Selected_Item").Value
                If LR_Selected = True Then
                    K += 1
                End If
            Next


            If K = 0 Then
                MsgBox("You must select at least one row to create a new layer...")

                ' Leaving from inside Try still runs Finally, which has nothing to dispose yet
                ' because no image has been loaded.
                Exit Sub
            End If
            DBox_Num = 0 'this will be the column that holds the Marca or Brand Value

            Dim DBox_OUTL_Num As Integer = 0 'This will be the column that holds theData the pop-up

            ' The first matching column wins. If no column matches, or the match is column 0,
            ' DBox_Num stays 0 and the marker loop below skips every row.
            For Counter = 0 To Me.DataGridView1.Columns.Count - 1
                If Me.DataGridView1.Columns(Counter).Name.ToUpper = "MARCA" Or Me.DataGridView1.Columns(Counter).Name.ToUpper = "BRAND" Or Me.DataGridView1.Columns(Counter).Name.ToUpper = "P1_BR_NAME" Or Me.DataGridView1.Columns(Counter).Name.ToUpper = "BR_NAME" Then
                    DBox_Num = Counter
                    Exit For
                End If
            Next
            ' As with the brand column, index 0 means no data column, and the tag then gets an
            ' empty data part.
            For Counter = 0 To Me.DataGridView1.Columns.Count - 1
                If Me.DataGridView1.Columns(Counter).Name.ToUpper = "DATA" Or Me.DataGridView1.Columns(Counter).Name.ToUpper = "VARIABLES" Then
                    DBox_OUTL_Num = Counter
                    Exit For
                End If
            Next
            ' The seven common marker bitmaps are loaded once per click and shared by all rows.
            ' LoadedImages lets Finally dispose whichever ones no marker ended up using.
            Dim MyBlue As System.Drawing.Bitmap = Bitmap.FromFile(Resources_Dir & "blue.png")
            Dim MyGray As System.Drawing.Bitmap = Bitmap.FromFile(Resources_Dir & "gray_small.png")
            Dim MyGreen As System.Drawing.Bitmap = Bitmap.FromFile(Resources_Dir & "green.png")
            Dim MyYellow As System.Drawing.Bitmap = Bitmap.FromFile(Resources_Dir & "yellow.png")
            Dim MyOrange As System.Drawing.Bitmap = Bitmap.FromFile(Resources_Dir & "orange.png")
            Dim MyRed As System.Drawing.Bitmap = Bitmap.FromFile(Resources_Dir & "red.png")
            Dim MyBlack As System.Drawing.Bitmap = Bitmap.FromFile(Resources_Dir & "black_small.png")
            LoadedImages.AddRange({MyBlue, MyGray, MyGreen, MyYellow, MyOrange, MyRed, MyBlack})

            ' Only slots 1 to 4 are used. Each slot records that an overlay with that temporary id
            ' already exists.
            Dim TMP_Layer(4) As Boolean
            Dim OverLay_id As String = ""
            Dim MyLayerFound As Boolean = False

            ' Stops at the first TMP_LAYER_n overlay that has no markers and reuses it. Overlays
            ' that already have markers are only recorded as taken. An overlay named from
            ' TS_TXT_LAYER_NAME never matches these ids.
            For X As Integer = 0 To _myDORVANEXMap.Overlays.Count - 1
                If _myDORVANEXMap.Overlays(X).Id = "TMP_LAYER_1" Then
                    OverLay_id = X
                    TMP_Layer(1) = True
                    If _myDORVANEXMap.Overlays(X).Markers.Count = 0 Then
                        MyLayerFound = True
                        OverLay_id = X
                        Exit For
                    End If
                ElseIf _myDORVANEXMap.Overlays(X).Id = "TMP_LAYER_2" Then
                    TMP_Layer(2) = True
                    If _myDORVANEXMap.Overlays(X).Markers.Count = 0 Then
                        MyLayerFound = True
                        OverLay_id = X
                        Exit For
                    End If
                ElseIf _myDORVANEXMap.Overlays(X).Id = "TMP_LAYER_3" Then
                    TMP_Layer(3) = True
                    If _myDORVANEXMap.Overlays(X).Markers.Count = 0 Then
                        MyLayerFound = True
                        OverLay_id = X
                        Exit For
                    End If
                ElseIf _myDORVANEXMap.Overlays(X).Id = "TMP_LAYER_4" Then
                    TMP_Layer(4) = True
                    If _myDORVANEXMap.Overlays(X).Markers.Count = 0 Then
                        MyLayerFound = True
                        OverLay_id = X
                        Exit For
                    End If
                End If
            Next
            Dim MyTMP_Layer_Name As String = ""
            ' With no empty overlay to reuse, the lowest free slot is created. For example, if
            ' TMP_LAYER_1 and TMP_LAYER_2 exist and both hold markers, slot 3 is created, named
            ' from the text box if it has text and "TMP_LAYER_3" otherwise.
            If MyLayerFound = False Then
                If Not TMP_Layer(1) Then
                    If Not String.IsNullOrEmpty(TS_TXT_LAYER_NAME.Text) Then
                        MyTMP_Layer_Name = TS_TXT_LAYER_NAME.Text
                    Else
                        MyTMP_Layer_Name = "TMP_LAYER_1"
                    End If
                    Dim temporarilayer As GMapOverlay = New GMapOverlay(MyTMP_Layer_Name)
                    _myDORVANEXMap.Overlays.Add(temporarilayer)
                    temporarilayer.IsVisibile = True

                    ' The overlay was just appended, so its index is the last one. The string
                    ' OverLay_id is converted back to an index when markers are added.
                    OverLay_id = _myDORVANEXMap.Overlays.Count - 1
                ElseIf Not TMP_Layer(2) Then
                    If Not String.IsNullOrEmpty(TS_TXT_LAYER_NAME.Text) Then
                        MyTMP_Layer_Name = TS_TXT_LAYER_NAME.Text
                    Else
                        MyTMP_Layer_Name = "TMP_LAYER_2"
                    End If
                    Dim temporarilayer As GMapOverlay = New GMapOverlay(MyTMP_Layer_Name)
                    _myDORVANEXMap.Overlays.Add(temporarilayer)
                    temporarilayer.IsVisibile = True

                    OverLay_id = _myDORVANEXMap.Overlays.Count - 1
                ElseIf Not TMP_Layer(3) Then
                    If Not String.IsNullOrEmpty(TS_TXT_LAYER_NAME.Text) Then
                        MyTMP_Layer_Name = TS_TXT_LAYER_NAME.Text
                    Else
                        MyTMP_Layer_Name = "TMP_LAYER_3"
                    End If
                    Dim temporarilayer As GMapOverlay = New GMapOverlay(MyTMP_Layer_Name)
                    _myDORVANEXMap.Overlays.Add(temporarilayer)
                    temporarilayer.IsVisibile = True

                    OverLay_id = _myDORVANEXMap.Overlays.Count - 1
                ElseIf Not TMP_Layer(4) Then
                    If Not String.IsNullOrEmpty(TS_TXT_LAYER_NAME.Text) Then
                        MyTMP_Layer_Name = TS_TXT_LAYER_NAME.Text
                    Else
                        MyTMP_Layer_Name = "TMP_LAYER_4"
                    End If
                    Dim temporarilayer As GMapOverlay = New GMapOverlay(MyTMP_Layer_Name)
                    _myDORVANEXMap.Overlays.Add(temporarilayer)
                    temporarilayer.IsVisibile = True

                    OverLay_id = _myDORVANEXMap.Overlays.Count - 1
                Else
                    OverLay_id = 11
                End If
            End If
            For Each row As DataGridViewRow In Me.DataGridView1.Rows()
                Dim LR_Selected As Boolean = row.Cells("Selected_Item").Value
                If LR_Selected = True Then
                    Dim ToolTipSize As Integer = 34


                    Dim Cond_to_execute As Boolean = False


                    ' Rows are only drawn when a brand column was found at an index above 0.
                    If DBox_Num > 0 Then Cond_to_execute = True
                    If Cond_to_execute Then
                        Dim MyUmbral As String = ""
                        Dim DBox As String = ""
                        If DBox_Num > 0 Then
                            MyUmbral = Class1.NZ(row.Cells(DBox_Num).Value, "")
                            ' An empty brand cell falls back to the green marker.
                            If MyUmbral.Length = 0 Then MyUmbral = "GREEN"
                        Else
                            MyUmbral = Class1.NZ(row.Cells("p1_br_name"), "")
                        End If

                        If DBox_OUTL_Num > 0 Then
                            DBox = Class1.NZ(row.Cells(DBox_OUTL_Num).Value, "")
                        Else
                            DBox = ""
                        End If

                        ' Matches are made on the upper-cased value. For example, "Arrow Blue"
                        ' selects the blue arrow file.
                        If MyUmbral.ToUpper = "GREEN" Then
                            MyImage = MyGreen
                        ElseIf MyUmbral.ToUpper = "BLUE" Then
                            MyImage = MyBlue
                        ElseIf MyUmbral.ToUpper = "YELLOW" Then
                            MyImage = MyYellow
                        ElseIf MyUmbral.ToUpper = "ORANGE" Then
                            MyImage = MyOrange
                        ElseIf MyUmbral.ToUpper = "RED" Then
                            MyImage = MyRed
                        ElseIf MyUmbral.ToUpper Like "*BLACK*" Then
                            ' Unlike the other names, this is a Like pattern, so any value
                            ' containing BLACK, such as "JET BLACK", gets the black marker.
                            MyImage = MyBlack
                        ElseIf MyUmbral.ToUpper = "GRAY" Then
                            MyImage = MyGray
                        ElseIf MyUmbral.ToUpper = "UNIVERSITY" Then
                            ' Images for these named values are read from file for each row and
                            ' are not in LoadedImages, so Finally never disposes them.
                            MyImage = Bitmap.FromFile(Resources_Dir & "University.png")
                        ElseIf MyUmbral.ToUpper = "FF" Then
                            MyImage = Bitmap.FromFile(Resources_Dir & "FF.png")
                            'ARROWS
                        ElseIf MyUmbral.ToUpper = "ARROW YELLOW" Then
                            MyImage = Bitmap.FromFile(Resources_Dir & "arrow Yellow.png")
                        ElseIf MyUmbral.ToUpper = "ARROW BLUE" Then
                            MyImage = Bitmap.FromFile(Resources_Dir & "arrow Blue.png")
                        ElseIf MyUmbral.ToUpper = "ARROW GREEN" Then
                            MyImage = Bitmap.FromFile(Resources_Dir & "arrow Green.png")
                        ElseIf MyUmbral.ToUpper = "ARROW RED" Then
                            MyImage = Bitmap.FromFile(Resources_Dir & "arrow RED.png")
                        ElseIf MyUmbral.ToUpper = "ARROW ORANGE" Then
                            MyImage = Bitmap.FromFile(Resources_Dir & "arrow Orange.png")
                        ElseIf MyUmbral.ToUpper = "NEEDLE" Then
                            MyImage = Bitmap.FromFile(Resources_Dir & "needle.png")
                        ElseIf MyUmbral.ToUpper = "NEEDLEBLUE" Then
                            MyImage = Bitmap.FromFile(Resources_Dir & "needleBlue.png")
                            'End ARROWS
                        Else
                            ' Any other value is looked up in Utilities.photoList by the key that
                            ' Utilities.Key_Num returns for this value and the active product.
                            MyImage = Utilities.photoList.Images(Utilities.Key_Num(MyUmbral, Utilities.Active_Product))
                        End If
                        ' The position comes from the LATY_NUM and LONX_NUM cells as latitude and
                        ' longitude.
                        Dim marker1 As GMapMarker = _
                        New ZALLALIA.MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(row.Cells("LATY_NUM").Value, row.Cells("LONX_NUM").Value), MyImage, False)
                        With marker1
                            ' Values starting with NEEDLE, which covers NEEDLE and NEEDLEBLUE, get
                            ' 28-pixel markers. All others get 18 pixels.
                            If MyUmbral.ToUpper Like "NEEDLE*" Then
                                .Size = New Size(28, 28)
                            Else
                                .Size = New Size(18, 18)
                            End If
                            .IsVisible = True
                            ' The tag is "TEMP", the data column text and the running row counter,
                            ' separated by pipes. For example, data "x" with II = 5 gives
                            ' "TEMP|x|5".
                            .Tag = "TEMP|" & DBox & "|" & II.ToString

                            marker1.ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(marker1)
                            marker1.ToolTipMode = MarkerTooltipMode.OnMouseOver
                            ' Each non-label column overwrites the tooltip with outlet name and
                            ' ID, and the first label column sets the tooltip from its cell and
                            ' stops. The net result is the label if the grid has one, and name
                            ' plus ID otherwise.
                            For Counter = 0 To Me.DataGridView1.Columns.Count - 1
                                If Me.DataGridView1.Columns(Counter).Name.ToUpper() = "LABEL" Or Me.DataGridView1.Columns(Counter).Name.ToUpper() = "OUTL_LABEL" Or Me.DataGridView1.Columns(Counter).Name.ToUpper() = "LBL_NAME" Then
                                    marker1.ToolTipText = Class1.NZ(row.Cells(Counter).Value, "")
                                    Exit For
                                Else
                                    marker1.ToolTipText = Class1.NZ(row.Cells("OUTL_Name").Value, "") & vbCrLf & Class1.NZ(row.Cells("OUTL_ID").Value, "")
                                End If
                            Next

                        End With
                        _myDORVANEXMap.Overlays(OverLay_id).Markers.Add(marker1)
                        ' Recording the image keeps Finally from disposing a bitmap that a marker
                        ' still draws.
                        UsedImages.Add(MyImage)
                        Dim myColor As System.Drawing.Color = Drawing.Color.Red
                        Dim IsCustomPolygonVisible = False
                        myColor = Drawing.Color.Blue
                        ' Also draws a blue square theme for the same point, passing the outlet
                        ' ID, outlet name, size 34 and 0.
                        Utilities.Outlet_Square_Theme(New GMap.NET.PointLatLng(row.Cells("LATY_NUM").Value, row.Cells("LONX_NUM").Value), "", myColor, Class1.NZ(row.Cells("OUTL_ID").Value, ""), Class1.NZ(row.Cells("OUTL_NAME").Value, ""), ToolTipSize, 0)

                    End If

                    ' II counts every selected row, drawn or not, and this method never resets it,
                    ' so its value carries over between clicks.
                    II += 1
                End If
            Next
            _myDORVANEXMap.Refresh()
        Catch ex As Exception
            ' Exit Sub here skips the success message, but Finally still runs.
            MessageBox.Show(ex.Message & vbCrLf & " Error occcured at row:" & II.ToString)
            Exit Sub
        Finally
            ' Runs on success and on failure alike, disposing only those of the seven shared
            ' bitmaps that no marker took.
            For Each Img As Image In LoadedImages
                If Not UsedImages.Contains(Img) Then Img.Dispose()
            Next
        End Try

        MessageBox.Show("New Layer has been created...")
    End Sub
    ''' <summary>
    ''' Colors numeric cells by sign: values below zero are red, and zero or above are black.
    ''' Non-numeric cells keep their style.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object,
    ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If e.Value IsNot Nothing And IsNumeric(e.Value) Then
            If e.Value < 0 Then
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = Color.Red
            Else
                DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.ForeColor = Color.Black
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leave fires as focus moves away, so focusIn names the last clause box the user was in once
    ''' another control, such as a toolbar button, is clicked.
    ''' </summary>
    Private Sub Select_str_RT_Leave(sender As Object, e As EventArgs) Handles Select_str_RT.Leave
        focusIn = "select" 'set the control that wil receive any change
    End Sub

    Private Sub FROM_STR_RT_Leave(sender As Object, e As EventArgs) Handles FROM_STR_RT.Leave
        focusIn = "from" 'set the control that wil receive any change
    End Sub
    Private Sub Where_str_Leave(sender As Object, e As EventArgs) Handles Where_str.Leave
        focusIn = "where" 'set the control that wil receive any change
    End Sub


    Private Sub Groupby_str_Leave(sender As Object, e As EventArgs) Handles Groupby_str.Leave
        focusIn = "groupby" 'set the control that wil receive any change
    End Sub
    Private Sub Orderby_str_Leave(sender As Object, e As EventArgs) Handles Orderby_str.Leave
        focusIn = "orderby" 'set the control that wil receive any change
    End Sub

    ''' <summary>
    ''' Re-highlights only when the character just typed before the caret is a space. For example,
    ''' in "SELECT a " with the caret at 9, the character at 8 is a space. A caret at 0 has no
    ''' character before it and is skipped.
    ''' </summary>
    Private Sub Select_str_RT_TextChanged(sender As Object, e As EventArgs) Handles Select_str_RT.TextChanged
        Dim NUM As Integer = Select_str_RT.SelectionStart

        If (NUM) = 0 Then
            'do nothing
        ElseIf (NUM) = Select_str_RT.Text.Length Then
            If Select_str_RT.Text.Substring(NUM - 1, 1) = " " Then
                Text_Hightlight()
                ' The caret is restored with an empty selection, so the black regular font set
                ' next applies to what is typed after it.
                Select_str_RT.Select(NUM, 0)
                Select_str_RT.SelectionColor = Color.Black
                Select_str_RT.SelectionFont = New Font("Arial", 9.25, FontStyle.Regular)
            End If
        Else
            If Select_str_RT.Text.Substring(NUM - 1, 1) = " " Then
                Text_Hightlight()
                Select_str_RT.Select(NUM, 0)
                Select_str_RT.SelectionColor = Color.Black
                Select_str_RT.SelectionFont = New Font("Arial", 9.25, FontStyle.Regular)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs FindAll from position 0 over the select box once per token. The tokens include "&lt;"
    ''' and "&gt;" before "&lt;&gt;", and the single quote.
    ''' </summary>
    Private Sub Text_Hightlight()
        ' _Occurences is shared with FindAll and zeroed before every call, so no search starts
        ' from the previous token's count.
        _Occurences = 0
        FindAll(0, UCase("AS "), Select_str_RT)
        _Occurences = 0
        FindAll(0, ",", Select_str_RT)
        _Occurences = 0
        FindAll(0, ".", Select_str_RT)
        _Occurences = 0
        FindAll(0, UCase("ROUND"), Select_str_RT)
        _Occurences = 0
        FindAll(0, UCase("AVG"), Select_str_RT)
        _Occurences = 0
        FindAll(0, UCase("COUNT"), Select_str_RT)
        _Occurences = 0
        FindAll(0, UCase("SUM"), Select_str_RT)
        _Occurences = 0
        FindAll(0, UCase("CONCAT"), Select_str_RT)
        _Occurences = 0
        FindAll(0, "<", Select_str_RT)
        _Occurences = 0
        FindAll(0, ">", Select_str_RT)
        _Occurences = 0
        FindAll(0, "<>", Select_str_RT)
        _Occurences = 0
        FindAll(0, "'", Select_str_RT)
    End Sub
    ' One font for every keystroke: the box keeps using the font it is given, so it is not disposed here.
    Private Shared ReadOnly FromBoxFont As New Font("Arial", 12.5, FontStyle.Regular)
    ''' <summary>
    ''' Updates the save menu's visibility, then re-highlights on every text change rather than only
    ''' after a space as the select box does.
    ''' </summary>
    Private Sub From_str_RT_TextChanged(sender As Object, e As EventArgs) Handles FROM_STR_RT.TextChanged
        If Utilities.ApplicationEmpresaUser = "DORVANEX" Then
            ' The save option is only managed for the DORVANEX company user, and for other users
            ' its visibility is left as it is. The StartsWith checks for "CLIENT_DATA" and "sicom"
            ' and the check for "D_Update_FACTORS" are case-sensitive. The other names are
            ' compared upper-cased.
            If FROM_STR_RT.Text.ToString.ToUpper = "D" Or FROM_STR_RT.Text.ToString.ToUpper = "OUTL" Or FROM_STR_RT.Text.ToString.ToUpper = "CR" Or FROM_STR_RT.Text.ToString.StartsWith("CLIENT_DATA") Or FROM_STR_RT.Text.ToString.StartsWith("sicom") Or FROM_STR_RT.Text.ToString.ToUpper = "HIGHWAY_OUTL" Or FROM_STR_RT.Text.ToString.ToUpper = "FLUJOS_SOURCE" Or FROM_STR_RT.Text.ToUpper.StartsWith("FLUJOS") Or FROM_STR_RT.Text.ToString.ToUpper = "FLUJOS_COORDINATES" Or FROM_STR_RT.Text.ToString.ToUpper Like "DORVANEX*" Or FROM_STR_RT.Text.ToString = "D_Update_FACTORS" Then
                ' Since "FLUJOS" is tested as a prefix of the upper-cased text, any text such as
                ' "flujos_x" already shows the menu.
                TS_MENUItem_SAVE_TABLE.Visible = True
            Else
                TS_MENUItem_SAVE_TABLE.Visible = False

            End If
        End If
        ' The caret is saved first because it is put back after all the searches.
        Dim NUM As Integer = FROM_STR_RT.SelectionStart
        _Occurences = 0
        FindAll(0, UCase("WHERE"), FROM_STR_RT)
        _Occurences = 0
        FindAll(0, UCase("AND"), FROM_STR_RT)
        _Occurences = 0
        FindAll(0, UCase("NOT IN "), FROM_STR_RT)
        _Occurences = 0
        FindAll(0, "IN ", FROM_STR_RT)
        _Occurences = 0
        FindAll(0, "WHERE", FROM_STR_RT)
        _Occurences = 0
        FindAll(0, UCase("DISTINCT"), FROM_STR_RT)
        _Occurences = 0
        FindAll(0, UCase("UNION"), FROM_STR_RT)
        _Occurences = 0
        FindAll(0, UCase("FROM"), FROM_STR_RT)
        _Occurences = 0
        FindAll(0, UCase("OR"), FROM_STR_RT)
        _Occurences = 0
        FindAll(0, UCase("SELECT"), FROM_STR_RT)
        _Occurences = 0
        ' These last five searches run on Select_str_RT, so typing in the from box also
        ' re-highlights those tokens in the select box.
        FindAll(0, UCase("AS "), Select_str_RT)
        _Occurences = 0
        FindAll(0, ",", Select_str_RT)
        _Occurences = 0
        FindAll(0, ".", Select_str_RT)
        _Occurences = 0
        FindAll(0, "=", Select_str_RT)
        _Occurences = 0
        FindAll(0, "'", Select_str_RT)
        ' The restored empty selection at the saved caret takes the black color and the shared
        ' font for text typed next.
        FROM_STR_RT.Select(NUM, 0)
        FROM_STR_RT.SelectionColor = Color.Black
        FROM_STR_RT.SelectionFont = FromBoxFont
    End Sub


End Class
