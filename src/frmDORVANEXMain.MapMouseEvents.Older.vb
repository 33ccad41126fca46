' Handles mouse, keyboard and polygon events for the GMap.NET map control on the main ribbon form,
' along with interface toggles, text translation, saving state on close and capturing the form as
' an image. Polygon vertex dragging runs across four handlers. MouseDown sets isMouseDown.
' OnMarkerEnter picks a vertex from the polygons overlay into currentMarker while Draw_Poly_Flag
' is set. MouseMove moves that vertex and sets isDraggingCurrMarker. MouseUp rebuilds the vertex
' markers and the polygon, then clears the shared state. Polygon hover and click share
' currentPolygon, Poly_Color and the objectsMark overlay.
Imports System.IO
Imports ZALLALIA.MYBCG.NET
Imports GMap.NET.WindowsForms

Imports System.Data
Imports Syncfusion.Windows.Forms
Imports System.Resources
Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    Private Sub DORVANEXMap_OnMarkerEnter(item As GMap.NET.WindowsForms.GMapMarker) Handles DORVANEXMap.OnMarkerEnter

        ' Rectangle markers and markers with no Tag are never picked for dragging; the vertex
        ' markers built in MouseUp always carry a Tag, so they pass this check.
        If TypeOf (item) Is BGGmapMarkerRect Or item.Tag Is Nothing Then Exit Sub

        If Draw_Poly_Flag Then

            ' Only markers that belong to the polygons overlay become the drag target. The field
            ' is not cleared when the mouse leaves the marker, only at the end of MouseUp.
            If polygons.Markers.Contains(item) Then
                currentMarker = CType(item, GMapMarkerImage)
            End If
        End If

    End Sub
    Private Sub DORVANEXMap_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseMove
        ' A drag needs the left button held and the isMouseDown flag from MouseDown, so moving the
        ' mouse with the button down does nothing if the press began elsewhere.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso isMouseDown = True Then

            If Not currentMarker Is Nothing Then
                Dim temp_str() As String
                temp_str = currentMarker.Tag.ToString.Trim.Split("|")
                If Draw_Poly_Flag Then
                    ' The vertex only follows the cursor while the library still reports the mouse
                    ' over it.
                    If currentMarker.IsMouseOver Then
                        ' Pixel coordinates from the event are converted to latitude and longitude
                        ' so the marker sits under the cursor.
                        currentMarker.Position = DORVANEXMap.FromLocalToLatLng(e.X, e.Y)
                        ' This flag tells MouseUp that a real drag happened, so the polygon is
                        ' rebuilt only then.
                        isDraggingCurrMarker = True
                    End If
                End If
                ' The map is redrawn on each move so the vertex is seen following the cursor.
                DORVANEXMap.Refresh()
            End If

        End If


    End Sub
    Private Sub BCGmap_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseUp
        ' isMouseDown is reset only here and only on a left button release, closing the drag begun
        ' in MouseDown.
        If e.Button = Windows.Forms.MouseButtons.Left And isMouseDown = True Then
            isMouseDown = False
            If Draw_Poly_Flag Then
                If Not currentMarker Is Nothing Then
                    If isDraggingCurrMarker Then
                        ' The vertex is set to the release point, so the midpoints computed below
                        ' use its final position.
                        currentMarker.Position = DORVANEXMap.FromLocalToLatLng(e.X, e.Y)
                        isDraggingCurrMarker = False
                        Dim temp_points As List(Of GMap.NET.PointLatLng) = New List(Of GMap.NET.PointLatLng)
                        ' The index of the dragged vertex decides where the two new midpoints are
                        ' inserted.
                        Dim temp_Index As Integer = polygons.Markers.IndexOf(currentMarker)
                        Dim Marker_Array As List(Of GMap.NET.PointLatLng) = New List(Of GMap.NET.PointLatLng)
                        Dim bcounter As Integer = 0
                        Dim temp_Marker_Image As GMapMarkerImage = Nothing
                        Dim Next_Marker As Integer = 0
                        Dim temp_Middle_Marker As GMap.NET.PointLatLng

                        ' The dragged vertex is replaced by three points: the midpoint with the
                        ' previous vertex, the vertex itself, and the midpoint with the next one,
                        ' wrapping at both ends. Every other vertex is copied. For example, with
                        ' A, B, C, D and C dragged, the result is A, B, mid(B,C), C, mid(C,D), D.
                        ' With A dragged, it is mid(D,A), A, mid(A,B), B, C, D.
                        For Each pm As GMap.NET.WindowsForms.GMapMarker In polygons.Markers

                            ' bcounter equals the loop position until the match. After that, the
                            ' extra increments push it past every later index, so the remaining
                            ' markers are all copied.
                            If temp_Index = bcounter Then
                                If temp_Index = 0 Then
                                    Next_Marker = polygons.Markers.Count - 1
                                Else
                                    Next_Marker = temp_Index - 1
                                End If

                                temp_points.Add(polygons.Markers(temp_Index).Position)
                                temp_points.Add(polygons.Markers(Next_Marker).Position)
                                temp_Middle_Marker = CalculateMiddlePoint(temp_points)
                                Marker_Array.Add(temp_Middle_Marker)
                                bcounter += 1
                                Marker_Array.Add(pm.Position)
                                temp_points.Clear()
                                If temp_Index = polygons.Markers.Count - 1 Then
                                    Next_Marker = 0
                                Else
                                    Next_Marker = temp_Index + 1
                                End If

                                temp_points.Add(polygons.Markers(temp_Index).Position)
                                temp_points.Add(polygons.Markers(Next_Marker).Position)
                                temp_Middle_Marker = CalculateMiddlePoint(temp_points)
                                bcounter += 1
                                Marker_Array.Add(temp_Middle_Marker)
                            Else
                                Marker_Array.Add(pm.Position)

                            End If
                            bcounter += 1

                        Next
                        ' The overlay is rebuilt from Marker_Array, so each drag adds two vertices
                        ' to the polygon.
                        polygons.Markers.Clear()
                        For i = 0 To Marker_Array.Count - 1
                            ' Only the last point gets the red square image. All the others use
                            ' the transparent square.
                            If i = Marker_Array.Count - 1 Then
                                temp_Marker_Image = New GMapMarkerImage(Marker_Array.Item(i), TryCast(Image.FromFile(Logos_Dir & "redSquare_8.png"), Bitmap), False)
                            Else
                                temp_Marker_Image = New GMapMarkerImage(Marker_Array.Item(i), TryCast(Image.FromFile(Logos_Dir & "transparentsquare.png"), Bitmap), False)
                            End If
                            ' The Tag holds the point's new index and is never empty, so
                            ' OnMarkerEnter will accept these markers for the next drag.
                            temp_Marker_Image.Tag = "POLYGON_VERTICE|" & i
                            temp_Marker_Image.Size = New Size(6, 6)
                            polygons.Markers.Add(temp_Marker_Image)
                        Next

                        ' The old polygon is discarded and a new one is built from the same point
                        ' list as the markers, so shape and vertices stay in step.
                        polygons.Polygons.Clear()
                        polygon = New GMap.NET.WindowsForms.GMapPolygon(Marker_Array, "polygon")
                        polygons.Polygons.Add(polygon)
                    End If
                    ' RegeneratePolygon runs whenever a target marker exists, even if the mouse
                    ' went up without a drag.
                    RegeneratePolygon(DORVANEXMap)

                    ' Clearing the target means the next drag needs a fresh OnMarkerEnter.
                    currentMarker = Nothing
                End If
            End If

        End If


    End Sub
    Private Sub BCGmap_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Paired with MouseUp, this flag gates dragging in MouseMove.
            isMouseDown = True

        End If

    End Sub
    Private Sub MainForm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DORVANEXMap.KeyPress

        If DORVANEXMap.Focused = True Then
            If e.KeyChar = "+" Then
                ' CInt rounds a fractional zoom to a whole level before stepping, so zoom moves by
                ' whole levels.
                DORVANEXMap.Zoom = CInt(DORVANEXMap.Zoom) + 1
            ElseIf e.KeyChar = "-" Then
                DORVANEXMap.Zoom = CInt(DORVANEXMap.Zoom) - 1
            End If
        End If


    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' The negative step makes Left call Offset(22, 0), Right Offset(-22, 0), Up Offset(0, 22)
        ' and Down Offset(0, -22), panning by 22 pixels.
        Dim KeyMovement As Integer = -22
        ' Escape in the outlet combo hides the list and clears the text, but does not consume the
        ' key; it still reaches the checks below and the base handler.
        If cboOutlets.Focused Then
            If keyData = Keys.Escape Then
                ListBox1.Visible = False
                cboOutlets.Text = ""
            End If
        End If
        If DORVANEXMap.Focused Then
            If keyData = Keys.Left Then
                DORVANEXMap.Offset(-(KeyMovement), 0)
                ' Returning True consumes the arrow key, so it pans the map instead of moving
                ' focus to another control.
                Return True
            ElseIf keyData = Keys.Right Then
                DORVANEXMap.Offset(KeyMovement, 0)
                Return True
            ElseIf keyData = Keys.Up Then
                DORVANEXMap.Offset(0, -(KeyMovement))
                Return True
            ElseIf keyData = Keys.Down Then
                DORVANEXMap.Offset(0, KeyMovement)
                Return True
            ElseIf keyData = Keys.Escape Then
                ListBox1.Visible = False
                Return True
            End If

            ' Every other key goes on to the base command-key processing.
            Return MyBase.ProcessCmdKey(msg, keyData)
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function

    Private Sub Button6_Click(sender As Object, e As EventArgs)


        Try
            Dim content As String
            Using reader As System.IO.StreamReader = New System.IO.StreamReader("U:\DORVANEX_WORK_AREA\Markets2014\El Salvador\Fuleado\FuleadoLista.txt")

                content = reader.ReadToEnd()
                ' The whole text is trimmed and split on semicolons. Each piece is appended as one
                ' line with its carriage returns and line feeds removed, so an entry that spanned
                ' lines becomes a single line.
                Dim rows() As String = content.ToString.Trim.Split(";")
                Dim line As String = ""
                Dim writer As System.IO.StreamWriter
                ' The second argument opens the output for appending, so each run adds to the file
                ' rather than replacing it.
                writer = My.Computer.FileSystem.OpenTextFileWriter("U:\DORVANEX_WORK_AREA\Markets2014\El Salvador\Fuleado\FuleadoListaNewscb.txt", True)
                Dim counter As Integer = 0
                For i = 0 To rows.Length - 1 ' building outlets 

                    writer.WriteLine(rows(i).ToString().Replace(vbCr, "").Replace(vbLf, ""))

                Next

                writer.Close()
            End Using
        Catch ex As Exception

            ' Read and write failures are only written to the console; nothing is shown to the
            ' user.
            Console.WriteLine("The file could not be read:")
            Console.WriteLine(ex.Message)
        End Try

    End Sub


#Region "Visual Efects"
    Public Sub translation()


        ' Only top-level controls and the direct children of group boxes are visited. TypeName
        ' matches the exact runtime type name, so derived controls are not translated.
        For Each controla As Control In Controls

            If TypeName(controla) = "GroupBox" Then

                For Each objeto_GB As Object In controla.Controls
                    If TypeName(objeto_GB) = "Label" Or TypeName(objeto_GB) = "Button" Or TypeName(objeto_GB) = "CheckBox" Then
                        Try
                            ' Each failure is shown in a message box and the loop goes on, so one
                            ' bad text does not stop the others.
                            objeto_GB.Text = ZALLALIA.Translated_Str(objeto_GB.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)

                        End Try

                    End If
                Next


            ElseIf TypeName(controla) = "Label" Or TypeName(controla) = "Button" Or TypeName(controla) = "CheckBox" Then
                Try
                    controla.Text = ZALLALIA.Translated_Str(controla.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)

                End Try


            End If

            ' Only top-level menu items and their direct drop-down items are translated; deeper
            ' submenus keep their text.
            If TypeName(controla) = "MenuStrip" Then
                Dim Menustrip_item As MenuStrip = controla
                Dim menu_itm As ToolStripMenuItem
                ' The inner Trys cover only the text lookups. Items that are not menu items are
                ' skipped.
                Try
                    For Each strip_itm As ToolStripItem In Menustrip_item.Items
                        menu_itm = TryCast(strip_itm, ToolStripMenuItem)
                        If menu_itm Is Nothing Then Continue For
                        Try
                            menu_itm.Text = ZALLALIA.Translated_Str(menu_itm.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                        Dim dropd_menu_itm As ToolStripMenuItem
                        For Each dropd_itm As ToolStripItem In menu_itm.DropDownItems
                            dropd_menu_itm = TryCast(dropd_itm, ToolStripMenuItem)
                            If dropd_menu_itm Is Nothing Then Continue For
                            Try
                                dropd_menu_itm.Text = ZALLALIA.Translated_Str(dropd_menu_itm.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try

                        Next


                    Next
                Catch ex As Exception

                End Try
            End If
        Next
        ' Ribbon tabs, their group panels and the panel items are translated with no error
        ' handling, so any failure here ends the method. Each control in a tab panel must be a
        ' ToolStripEx for the For Each cast to succeed.
        For Each tabs As Syncfusion.Windows.Forms.Tools.ToolStripTabItem In
                RibbonControlAdv1.Header.MainItems
            tabs.Text = ZALLALIA.Translated_Str(tabs.Text)
            For Each group_panel As Syncfusion.Windows.Forms.Tools.ToolStripEx In tabs.Panel.Controls
                group_panel.Text = ZALLALIA.Translated_Str(group_panel.Text)
                For itm = 0 To group_panel.Items.Count - 1
                    group_panel.Items(itm).Text = ZALLALIA.Translated_Str(group_panel.Items(itm).Text)
                Next


            Next
        Next


    End Sub


    Private Sub MapToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Dim outletsForm As New FrmOutletsControl_deprecated
        ' The form is shown as owned by this one before INI hands it the map control.
        outletsForm.Show(Me)
        outletsForm.INI(DORVANEXMap)

    End Sub
    Private Sub PolygonsAreasToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Dim form_Areas As New FrmAreasControl_Deprecated
        form_Areas.Show(Me)
        form_Areas.INI(DORVANEXMap)
    End Sub

    ''' <summary>
    ''' Turning on new-outlet mode unchecks the other map tools so that only one click mode is
    ''' active. Unchecking it does not restore them.
    ''' </summary>
    Private Sub ckbxNewOutlet_CheckedChanged(sender As Object, e As EventArgs) Handles TSB_NewOutlet.CheckedChanged
        isCreateNewOutlet = TSB_NewOutlet.Checked

        If TSB_NewOutlet.Checked Then
            TSB_GETPOI.Checked = False
            TSB_LOCATION_INFO.Checked = False
            TSB_DISTANCE.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Checking traffic moving unchecks demographic moving, which fires that box's handler and
    ''' clears isMoveDemo.
    ''' </summary>
    Private Sub ckbxMoveTraffic_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxMoveTraffic.CheckedChanged
        isMoveTraff = False
        If ckbxMoveTraffic.Checked = True Then

            ckbxMoveDemographic.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' The two move modes exclude each other. Unchecking traffic here fires its handler in turn.
    ''' </summary>
    Private Sub ckbxMoveDemographic_CheckedChanged(sender As Object, e As EventArgs) Handles ckbxMoveDemographic.CheckedChanged
        isMoveDemo = ckbxMoveDemographic.Checked
        If ckbxMoveDemographic.Checked = True Then

            ckbxMoveTraffic.Checked = False
        End If
    End Sub

    Private Sub frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' When markets are being switched, the form closes without asking. The logout time is
        ' recorded only for a positive LoggedId, and preferences are saved.
        If swtiching_markets Then
            BD.INI1()
            If LoggedId > 0 Then BD.QueryUpdate("update LOGGED set fechaSalida='" & AssembleDateTime(Now()) & "' where id=" & (LoggedId).ToString)
            Dim ctluser As New ctlUsers ' ()
            ctluser.savePreferencies(ApplicationUserID)
        Else


            ' On a normal close the user must confirm. Answering No sets Cancel and keeps the form
            ' open.
            Dim result = MessageBox.Show("Are you sure you want to close " + Market_Name + " and exit the application?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (result = DialogResult.Yes) Then

                BD.INI1()
                If LoggedId > 0 Then BD.QueryUpdate("update DORVANEX_USERS.LOGGED set fechaSalida='" & AssembleDateTime(Now()) & "' where id=" & (LoggedId).ToString)

                ' The map centre, zoom and map type index are stored so the next session can start
                ' where this one ended.
                My.Settings.Last_Lat = DORVANEXMap.Position.Lat
                My.Settings.Last_Lon = DORVANEXMap.Position.Lng
                My.Settings.Last_Session_Zoom = DORVANEXMap.Zoom
                My.Settings.Last_Session_Maptype = cboMapType.SelectedIndex


                ' The language label is mapped to a setting name. Any other label text leaves the
                ' previous setting unchanged.
                If TS_LBL_LANGUAGE.Text = "English" Then My.Settings.Setting_Language = "English"
                If TS_LBL_LANGUAGE.Text = "Español" Then My.Settings.Setting_Language = "Spanish"
                If TS_LBL_LANGUAGE.Text = "Português" Then My.Settings.Setting_Language = "Portuguese"
                If TS_LBL_LANGUAGE.Text = "日本" Then My.Settings.Setting_Language = "Japanese"
                If TS_LBL_LANGUAGE.Text = "Française" Then My.Settings.Setting_Language = "French"

                ' The colour theme is stored as 1, 2 or 3. If no theme button is checked, the old
                ' value is kept.
                If TS_btn_Black.Checked = True Then
                    My.Settings.DORVANEX_APP_COLOR = 1
                ElseIf TS_btn_Blue.Checked = True Then
                    My.Settings.DORVANEX_APP_COLOR = 2
                ElseIf TS_btn_Silver.Checked = True Then
                    My.Settings.DORVANEX_APP_COLOR = 3
                End If
                My.Settings.Save()
                Dim ctluser As New ctlUsers
                ctluser.savePreferencies(ApplicationUserID)


                e.Cancel = False
                ' The start form is closed after the settings are saved.
                FrmStart.Close()
            Else
                e.Cancel = True

            End If
        End If
    End Sub

#End Region


#Region "POLYGONS"


    Private Sub MainMap_OnPolygonLeave(item As GMap.NET.WindowsForms.GMapPolygon) Handles DORVANEXMap.OnPolygonLeave
        ' This restores the colour saved by this polygon's own Enter, if it got past the editing check.
        If currentPolygon Is item Then item.Stroke.Color = Poly_Color
        ' Leaving any polygon clears the status text and the objectsMark overlay, which also
        ' removes the name marker and any click marker placed there.
        currentPolygon = Nothing
        TS_LBL_STATUS.Text = ""
        TS_LBL_STATUS.Visible = False
        objectsMark.Markers.Clear()

    End Sub
    Private Sub MainMap_OnPolygonEnter(item As GMap.NET.WindowsForms.GMapPolygon) Handles DORVANEXMap.OnPolygonEnter

        ' While polygons are being edited or drawn, hovering changes nothing, so Poly_Color and
        ' currentPolygon stay as they were.
        If Edit_Poly_Flag Or Draw_Poly_Flag Then Exit Sub
        Try
            currentPolygon = item
            Polygon_Enter_id = ""
            Poly_Color = item.Stroke.Color
            ' The original colour is kept in Poly_Color, and the stroke is redrawn with alpha 5,
            ' almost transparent, to mark the hovered polygon.
            item.Stroke.Color = Color.FromArgb(5, Poly_Color)
            TS_LBL_STATUS.Visible = True

            TS_LBL_STATUS.ToolTipText = ""
            Dim Pol_Name As String = ""
            If item.Tag Is Nothing Then
            Else
                ' Line breaks in the Tag become spaces so the name fits on the one-line status
                ' label.
                Pol_Name = Convert.ToString(Class1.NZ(item.Tag, "").ToString.Replace(vbCrLf, " "))
            End If
            Dim Text_label As String = Convert.ToString(item.Name) & " - " & Pol_Name

            Polygon_Enter_id = Convert.ToString(item.Name)
            TS_LBL_STATUS.Text = Text_label
            ' A text marker with the name is placed at the polygon's middle point, but only when
            ' the Tag gave a name.
            If Pol_Name <> "" Then objectsMark.Markers.Add(TextIcon(DORVANEXMap, CalculateMiddlePoint(item.Points), Convert.ToString(Pol_Name)))
            Clipboard.Clear()
            ' The polygon's Name is copied to the clipboard on each hover.
            Clipboard.SetText(Polygon_Enter_id)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DORVANEXMap_OnPolygonClick(item As GMap.NET.WindowsForms.GMapPolygon, e As MouseEventArgs) Handles DORVANEXMap.OnPolygonClick

        ' Clicks are ignored while a new outlet or a new demographic is being placed.
        If TSB_NewOutlet.Checked Or tchNewDemographics.Checked Then Exit Sub
        lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
        lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng
        objectsMark.Markers.Clear()
        Dim marcador As Bitmap = TryCast(Image.FromFile(Logos_Dir & "MARKERTRANSPARENTE.png"), Bitmap)
        ' This local variable hides the currentMarker field, so a click never changes the drag
        ' target.
        Dim currentMarker As GMapMarker = New GMapMarkerImage(New GMap.NET.PointLatLng(lat, lng), marcador, False)
        objectsMark.Markers.Add(currentMarker)
        DORVANEXMap.Refresh()

    End Sub

#End Region

#Region "AnimationTimer"
    Private Sub blinkTimer_Tick(sender As Object, e As EventArgs)
        ' Each rectangle marker in the objects overlay toggles between red and blue. Any colour
        ' other than red turns red first.
        For Each marker As GMap.NET.WindowsForms.GMapMarker In objects.Markers
            If TypeOf (marker) Is BGGmapMarkerRect Then
                With CType(marker, BGGmapMarkerRect)
                    With CType(marker, BGGmapMarkerRect)
                        If .Pen.Color = Color.Red Then
                            .Pen.Color = Color.Blue
                        Else
                            .Pen.Color = Color.Red
                        End If

                    End With
                End With
            End If
        Next
        DORVANEXMap.Refresh()

    End Sub

    Private Sub Blick_Timer()
    End Sub
#End Region

#Region "Image"
    Public Function ToImage() As Image


        Dim bitmap_ As Image = Nothing

        Try


            Using bmp As New System.Drawing.Bitmap(Me.Width, Me.Height)


                Using gfx As Graphics = Graphics.FromImage(bmp)


                    Using dc = CreateGraphics()


                        ' The capture starts at the screen position of the client area's origin
                        ' and spans the form's Width and Height. Whatever is on screen there,
                        ' including overlapping windows, ends up in the image.
                        gfx.CopyFromScreen(PointToScreen(New Point()).X, PointToScreen(New Point()).Y, 0, 0, New Size(Me.Width, Me.Height))

                        ' The bitmap is copied before the Using block disposes the capture buffer,
                        ' so the returned image stays valid.
                        bitmap_ = New System.Drawing.Bitmap(bmp)


                    End Using


                End Using


            End Using

        Catch


            ' On any failure the caller gets Nothing instead of an exception.
            bitmap_ = Nothing

        End Try

        Return bitmap_


    End Function

#End Region
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

        Dim labelsForm As New frmSelectLabels
        ' The label selection form is shown without blocking and is owned by this form.
        labelsForm.Show(Me)
    End Sub

    Private Sub cboMapType_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cboMapType.SelectedIndexChanged

        ' The combo's selected item is used directly as the map's tile provider, so the combo must
        ' hold provider objects.
        DORVANEXMap.MapProvider = cboMapType.SelectedItem

    End Sub

    Private Sub loadThumbnail(curPos As GMap.NET.PointLatLng)

    End Sub

    Private Sub tchNewDemographics_CheckedChanged(sender As Object, e As EventArgs) Handles tchNewDemographics.CheckedChanged
        ' The creation flag follows the check state in both directions.
        isCreateNewDemographic = tchNewDemographics.Checked
    End Sub

    Private Sub tchNewTraffic_CheckedChanged(sender As Object, e As EventArgs) Handles CkBxNewTraffic.CheckedChanged
        isCreateNewTraffic = CkBxNewTraffic.Checked
    End Sub


    Private Sub LoadPOIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadPOIToolStripMenuItem.Click
        ' Every row of OUTL_POI is drawn as a green square at its LATY_NUM and LONX_NUM position,
        ' labelled with the name and address joined by a slash.
        Dim dt As DataTable = BD.queryDataTable("Select * FROM OUTL_POI;")

        For j = 0 To dt.Rows.Count - 1
            Dim Mystr As String = dt.Rows(j)("OUTL_NAME") & "/" & dt.Rows(j)("Address")
            show_square_in_map(New GMap.NET.PointLatLng(dt.Rows(j)("LATY_NUM"), dt.Rows(j)("LONX_NUM")), Mystr, Color.Green)
        Next
    End Sub

End Class
