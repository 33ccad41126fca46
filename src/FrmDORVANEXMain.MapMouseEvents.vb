' Handles the main form's map events: vertex dragging, keyboard zoom and panning, polygon hover
' and click. It also holds form-wide helpers for translating captions, saving the session on close
' and capturing the form as an image. Dragging a polygon vertex runs in order: MouseDown sets
' isMouseDown, OnMarkerEnter stores the vertex in currentMarker while Draw_Poly_Flag is on,
' MouseMove moves it, and MouseUp rebuilds the vertex markers and the polygon. Polygon Enter and
' Leave share currentPolygon and Poly_Color, so the stroke dimmed on Enter can be restored on
' Leave.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports ZALLALIA.MYBCG.NET
Imports System.IO
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MySql.Data.MySqlClient

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Picks the vertex that a later drag will move. Rectangle markers and untagged markers are
    ''' ignored, and while drawing only markers in the polygons layer are taken.
    ''' </summary>
    Private Sub DORVANEXMap_OnMarkerEnter(ByVal item As GMapMarker) Handles DORVANEXMap.OnMarkerEnter
        If TypeOf item Is BGGmapMarkerRect Or item.Tag Is Nothing Then Exit Sub

        If Draw_Poly_Flag = True Then
                If polygons.Markers.Contains(item) = True Then
                    currentMarker = item
                End If

            End If

    End Sub


    ''' <summary>
    ''' Moves currentMarker to the cursor only while the left button is held after a MouseDown on
    ''' the map, drawing mode is on and the pointer is still over the marker. The
    ''' isDraggingCurrMarker flag tells MouseUp that the polygon must be rebuilt.
    ''' </summary>
    Private Sub DORVANEXMap_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseMove

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso isMouseDown Then ' left mouse button
            If currentMarker IsNot Nothing Then ' if marker is manually dragging

                Dim MarkerTag() As String = currentMarker.Tag.ToString().Trim.Split("|")

                If Draw_Poly_Flag = True Then
                    If currentMarker.IsMouseOver Then
                        currentMarker.Position = DORVANEXMap.FromLocalToLatLng(e.X, e.Y)
                        isDraggingCurrMarker = True
                    End If
                End If

                ' Repaints on every move while a marker is held, even when the marker did not
                ' move.
                DORVANEXMap.Refresh()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Clears isMouseDown first, so a second release does nothing. When a drag happened, a new
    ''' point is placed on each side of the dragged vertex, each taken from
    ''' Utilities.CalculateMiddlePoint with one of its neighbours. Example: with vertices A,B,C,D
    ''' and B dragged (index 1), the new list is A, mid(B,A), B, mid(B,C), C, D, giving six points.
    ''' </summary>
    Private Sub BCGmap_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left And isMouseDown Then
            isMouseDown = False
            If Draw_Poly_Flag = True Then


                If currentMarker IsNot Nothing Then

                    If isDraggingCurrMarker = True Then

                        currentMarker.Position = DORVANEXMap.FromLocalToLatLng(e.X, e.Y)
                        isDraggingCurrMarker = False

                        Dim pointList As New List(Of PointLatLng)

                        ' If the marker is not found, IndexOf gives -1 and nothing matches, so the
                        ' list is only copied and no points are added.
                        Dim CurrentIndex = polygons.Markers.IndexOf(currentMarker)

                        Dim punto_medio_list As New List(Of PointLatLng)
                        Dim i As Int32 = 0
                        Dim pm_point As PointLatLng
                        Dim Vertice As GMapMarkerImage = Nothing
                        Dim nextPoint As Int32 = 0

                        For Each marker In polygons.Markers

                            ' On the match, i grows by three instead of one. It then stays above
                            ' CurrentIndex, so only one vertex gets the extra points.
                            If CurrentIndex = i Then

                                ' The previous neighbour wraps around: index 0 pairs with the last
                                ' vertex.
                                If CurrentIndex = 0 Then
                                    nextPoint = polygons.Markers.Count - 1
                                Else
                                    nextPoint = CurrentIndex - 1
                                End If

                                ' The dragged vertex already holds its dropped position, set just
                                ' above, so the new point uses where it was released.
                                pointList.Add(polygons.Markers.Item(CurrentIndex).Position)
                                pointList.Add(polygons.Markers.Item(nextPoint).Position)

                                pm_point = Utilities.CalculateMiddlePoint(pointList)
                                punto_medio_list.Add(pm_point)
                                i = i + 1

                                ' This is the dragged vertex itself, placed between its two new
                                ' neighbouring points.
                                punto_medio_list.Add(marker.Position)

                                ' Cleared so the second call gets only the two positions, not
                                ' four.
                                pointList.Clear()

                                ' The next neighbour wraps around: the last vertex pairs with
                                ' index 0.
                                If CurrentIndex = polygons.Markers.Count - 1 Then
                                    nextPoint = 0
                                Else
                                    nextPoint = CurrentIndex + 1
                                End If

                                pointList.Add(polygons.Markers.Item(CurrentIndex).Position)

                                pointList.Add(polygons.Markers.Item(nextPoint).Position)
                                pm_point = Utilities.CalculateMiddlePoint(pointList)

                                i = i + 1
                                punto_medio_list.Add(pm_point)

                            Else
                                punto_medio_list.Add(marker.Position)
                            End If
                            i = i + 1
                        Next

                        ' Every vertex marker is rebuilt from the new point list, so the tags are
                        ' renumbered in the new order.
                        polygons.Markers.Clear()
                        For j = 0 To punto_medio_list.Count - 1

                            ' Only the final point in the list gets the red image; all others are
                            ' transparent.
                            If j = punto_medio_list.Count - 1 Then


                                Vertice = New GMapMarkerImage(punto_medio_list(j), TryCast(Image.FromFile(Logos_Dir + "redSquare.png"), Bitmap), False)

                            Else

                                Vertice = New GMapMarkerImage(punto_medio_list(j), TryCast(Image.FromFile(Logos_Dir + "transparentsquare.png"), Bitmap), False)
                            End If


                            Vertice.Tag = "POLYGON_VERTICE|" & j

                            Vertice.Size = New System.Drawing.Size(6, 6)
                            polygons.Markers.Add(Vertice)


                        Next


                        ' The layer then holds exactly one polygon, built from the same points as
                        ' the markers and kept in the polygon field.
                        polygons.Polygons.Clear()

                        polygon = New GMapPolygon(punto_medio_list, "polygon")
                        polygons.Polygons.Add(polygon)

                    End If


                    ' Runs whenever a vertex was held at release, even without a drag.
                    ' currentMarker is then released so the next Enter can choose again.
                    Utilities.RegeneratePolygon(DORVANEXMap)

                    currentMarker = Nothing


                End If
            End If

        End If
    End Sub


    ''' <summary>
    ''' Only a left press on the map arms dragging. MouseUp checks this flag, so a release without a
    ''' press on the map is ignored.
    ''' </summary>
    Private Sub BCGmap_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DORVANEXMap.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMouseDown = True

        End If
    End Sub

    ''' <summary>
    ''' CInt rounds a fractional zoom to the nearest whole number before stepping. For example, 12.6
    ''' becomes 14 on "+".
    ''' </summary>
    Private Sub MainForm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DORVANEXMap.KeyPress
        If DORVANEXMap.Focused Then
            If e.KeyChar = "+" Then
                '  This will always zoom "in" on the center of the map.
                DORVANEXMap.Zoom = CInt(DORVANEXMap.Zoom) + 1
            ElseIf e.KeyChar = "-" Then
                ' This will always zoom "out" on the center of the map.
                DORVANEXMap.Zoom = CInt(DORVANEXMap.Zoom) - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' mLastZ is -22, so Left calls Offset(22, 0), Right calls Offset(-22, 0), and Up and Down do
    ''' the same on the vertical axis. Returning True marks the key as handled, so it does not reach
    ''' the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim mLastZ As Integer = -22
        ' Escape in the outlet box hides the list and clears the text. The key then still goes
        ' through the map check below.
        If Me.cboOutlets.Focused Then
            If keyData = Keys.Escape Then
                ListBox1.Visible = False
                cboOutlets.Text = ""
            End If
        End If

        ' While the map has focus, arrows and Escape are handled here; every other key goes on to
        ' the base handler.
        If DORVANEXMap.Focused Then
            If keyData = Keys.Left Then
                DORVANEXMap.Offset(-mLastZ, 0)
            ElseIf keyData = Keys.Right Then
                DORVANEXMap.Offset(mLastZ, 0)
            ElseIf keyData = Keys.Up Then
                DORVANEXMap.Offset(0, -mLastZ)
            ElseIf keyData = Keys.Down Then
                DORVANEXMap.Offset(0, mLastZ)
            ElseIf keyData = Keys.Escape Then
                ListBox1.Visible = False
            Else
                Return MyBase.ProcessCmdKey(msg, keyData)
            End If
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
        Return True
    End Function


    ''' <summary>
    ''' Reads one text file, splits it on ";", and writes each piece to a second file as its own
    ''' line, with CR and LF removed. Read or write errors only go to the console.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try
            Using sr As New StreamReader("U:\DORVANEX_WORK_AREA\Markets2014\El Salvador\Fuleado\FuleadoLista.txt")
                Dim s As String = sr.ReadToEnd()

                Dim CurrentItem() As String = s.ToString.Trim.Split(";")

                Dim MyFile As String = ""

                ' The True argument opens the file for appending, so each click adds to what is
                ' already there.
                Dim writer As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter("U:\DORVANEX_WORK_AREA\Markets2014\El Salvador\Fuleado\FuleadoListaNewscb.txt", True)

                Dim new_count = 0
                For i = 0 To CurrentItem.Length - 1
                    writer.WriteLine(CurrentItem(i).ToString.Replace(vbCr, "").Replace(vbLf, ""))
                Next

                writer.Close()
            End Using
        Catch err As Exception
            Console.WriteLine("The file could not be read:")
            Console.WriteLine(err.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Replaces captions with Translated_Str for: top-level labels, buttons and check boxes; the
    ''' same controls one level inside a GroupBox; menu-strip items and their direct drop-down
    ''' items; and ribbon tabs, their bars and the bars' items. Controls nested deeper are not
    ''' visited.
    ''' </summary>
    Public Sub translation()

        For Each item As Control In Controls

            ' TypeName compares exact type names, so derived controls with other names are left
            ' untranslated.
            If TypeName(item) = "GroupBox" Then
                For Each i In item.Controls
                    If TypeName(i) = "Label" Or TypeName(i) = "Button" Or TypeName(i) = "CheckBox" Then
                        Try
                            i.Text = Translated_Str(i.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next

            ElseIf TypeName(item) = "Label" Or TypeName(item) = "Button" Or TypeName(item) = "CheckBox" Then
                Try
                    item.Text = Translated_Str(item.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

            ' A menu item that is not a ToolStripMenuItem fails the cast. The outer Catch then
            ' ends translation of that menu strip without a message.
            If TypeName(item) = "MenuStrip" Then
                Dim ThisMain As MenuStrip
                ThisMain = item
                Try
                    For Each tsi As ToolStripMenuItem In ThisMain.Items
                        Try
                            tsi.Text = Translated_Str(tsi.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                        For Each tsi_subitem As ToolStripItem In tsi.DropDownItems
                            Try
                                tsi_subitem.Text = Translated_Str(tsi_subitem.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        Next

                    Next
                Catch ex As Exception
                End Try
            End If

        Next

        ' The ribbon loop has no Try, so an exception from Translated_Str here goes to the caller.
        For Each ribbontab As ToolStripTabItem In RibbonControlAdv1.Header.MainItems

            ribbontab.Text = Translated_Str(ribbontab.Text)
            For Each ribbonbar As ToolStripEx In ribbontab.Panel.Controls

                ribbonbar.Text = Translated_Str(ribbonbar.Text)

                For i As Integer = 0 To ribbonbar.Items.Count - 1

                    ribbonbar.Items(i).Text = Translated_Str(ribbonbar.Items(i).Text)

                Next
            Next
        Next
    End Sub


    ''' <summary>
    ''' Each click opens a new instance owned by this form, shows it, and then passes it the map
    ''' control.
    ''' </summary>
    Private Sub MapToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)


        Dim FrmOutletsControl As New FrmOutletsControl_deprecated

        FrmOutletsControl.Show(Me)
        FrmOutletsControl.INI(DORVANEXMap)

    End Sub

    ''' <summary>
    ''' Same order as the outlet window: show the new instance first, then hand it the map.
    ''' </summary>
    Private Sub PolygonsAreasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

        Dim FrmAreasControl_Deprecated As New FrmAreasControl_Deprecated
        FrmAreasControl_Deprecated.Show(Me)
        FrmAreasControl_Deprecated.INI(DORVANEXMap)

    End Sub


    ''' <summary>
    ''' Keeps the tools exclusive: checking new-outlet mode unchecks the POI, location-info and
    ''' distance tools. isCreateNewOutlet follows the check state.
    ''' </summary>
    Private Sub ckbxNewOutlet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_NewOutlet.CheckedChanged
        isCreateNewOutlet = TSB_NewOutlet.Checked
        If TSB_NewOutlet.Checked = True Then
            TSB_GETPOI.Checked = False
            TSB_LOCATION_INFO.Checked = False
            TSB_DISTANCE.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' isMoveTraff is set to False whether or not the box is checked.
    ''' </summary>
    Private Sub ckbxMoveTraffic_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckbxMoveTraffic.CheckedChanged
        isMoveTraff = False  'keep just the Line Chart info :)
        If ckbxMoveTraffic.Checked = True Then
            ckbxMoveDemographic.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Traffic and demographic moves uncheck each other. Unchecking the other box raises its
    ''' handler too, which updates that box's flag.
    ''' </summary>
    Private Sub ckbxMoveDemographic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbxMoveDemographic.CheckedChanged
        isMoveDemo = ckbxMoveDemographic.Checked
        If ckbxMoveDemographic.Checked = True Then
            ckbxMoveTraffic.Checked = False
        End If
    End Sub
    Private Sub frm_Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' When switching markets, the close goes ahead without asking. The logout time is written
        ' for the LOGGED row when LoggedId is above 0, and user preferences are saved. Map
        ' position, zoom, language and colour settings are not saved on this path.
        If swtiching_markets = True Then
            Call BD.INI1()
            If LoggedId > 0 Then BD.QueryUpdate("update LOGGED set fechaSalida='" & AssembleDateTime(Now()) & "' where id=" & LoggedId)

            Dim user As New ctlUsers
            user.savePreferencies(ApplicationUserID)
            Exit Sub
        End If


        ' On Yes, the logout time is written to the LOGGED table qualified by DORVANEX_USERS. Map
        ' centre, zoom, map type, language and colour are then stored and saved, user preferences
        ' are written, and FrmStart is closed. On No, the close is cancelled.
        If System.Windows.Forms.MessageBox.Show("Are you sure you want to close " + Market_Name + " and exit the application?", "Exit", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Call BD.INI1()
            If LoggedId > 0 Then BD.QueryUpdate("update DORVANEX_USERS.LOGGED set fechaSalida='" & AssembleDateTime(Now()) & "' where id=" & LoggedId)
            My.Settings.Last_Lat = DORVANEXMap.Position.Lat
            My.Settings.Last_Lon = DORVANEXMap.Position.Lng
            My.Settings.Last_Session_Zoom = DORVANEXMap.Zoom
            My.Settings.Last_Session_Maptype = cboMapType.SelectedIndex

            ' A language label not in this list keeps the previously saved language.
            If TS_LBL_LANGUAGE.Text = "English" Then
                My.Settings.Setting_Language = "English"
            ElseIf TS_LBL_LANGUAGE.Text = "Español" Then
                My.Settings.Setting_Language = "Spanish"
            ElseIf TS_LBL_LANGUAGE.Text = "Português" Then
                My.Settings.Setting_Language = "Portuguese"
            ElseIf TS_LBL_LANGUAGE.Text = "日本" Then
                My.Settings.Setting_Language = "Japanese"
            ElseIf TS_LBL_LANGUAGE.Text = "Française" Then
                My.Settings.Setting_Language = "French"
            End If

            ' If no colour button is checked, the previous DORVANEX_APP_COLOR is kept. 1 is Black,
            ' 2 is Blue, 3 is Silver.
            If TS_btn_Black.Checked Then
                My.Settings.DORVANEX_APP_COLOR = 1
            ElseIf TS_btn_Blue.Checked Then
                My.Settings.DORVANEX_APP_COLOR = 2
            ElseIf TS_btn_Silver.Checked Then
                My.Settings.DORVANEX_APP_COLOR = 3
            End If

            My.Settings.Save()

            Dim user As New ctlUsers
            user.savePreferencies(ApplicationUserID)

            e.Cancel = False
            FrmStart.Close()
        Else
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' This restores the colour saved by this polygon's own Enter, if it got past the editing check.
    ''' </summary>
    Private Sub MainMap_OnPolygonLeave(ByVal item As GMapPolygon) Handles DORVANEXMap.OnPolygonLeave
        If currentPolygon Is item Then item.Stroke.Color = Poly_Color
        ' Cleared even when another polygon was tracked. Emptying objectsMark also removes the
        ' text label added on Enter and any marker left by a polygon click.
        currentPolygon = Nothing

        TS_LBL_STATUS.Text = ""
        TS_LBL_STATUS.Visible = False
        objectsMark.Markers.Clear()
    End Sub

    ''' <summary>
    ''' Skipped while editing or drawing polygons, so hover colours do not change during those
    ''' modes. The current stroke colour is saved in Poly_Color for Leave to restore. Any exception
    ''' is swallowed, which leaves the steps already done in place.
    ''' </summary>
    Private Sub MainMap_OnPolygonEnter(item As GMapPolygon) Handles DORVANEXMap.OnPolygonEnter
        If Edit_Poly_Flag = True Or Draw_Poly_Flag = True Then Exit Sub
        Try
            currentPolygon = item
            Polygon_Enter_id = ""
            Poly_Color = item.Stroke.Color
            ' Keeps the red, green and blue parts and sets alpha to 5 out of 255, so the outline
            ' becomes nearly transparent.
            item.Stroke.Color = Color.FromArgb(5, Poly_Color)
            TS_LBL_STATUS.Visible = True
            TS_LBL_STATUS.ToolTipText = ""
            Dim strText As String = ""
            If item.Tag Is Nothing Then
            Else

                ' Line breaks in the tag become spaces, so the status bar shows one line.
                strText = Convert.ToString(NZ(item.Tag(), "").ToString.Replace(vbCrLf, " "))
            End If

            Dim strText2 As String = Convert.ToString(item.Name) & " - " & strText
            Polygon_Enter_id = Convert.ToString(item.Name)
            TS_LBL_STATUS.Text = strText2
            ' The text label sits at the middle point of the polygon's points, and only when the
            ' tag text is not empty.
            If strText <> "" Then objectsMark.Markers.Add(TextIcon(DORVANEXMap, CalculateMiddlePoint(item.Points), strText))

            ' The polygon name replaces the clipboard on every Enter. Clipboard.SetText throws on
            ' an empty string, so an unnamed polygon leaves the clipboard cleared.
            Clipboard.Clear()
            Clipboard.SetText(Polygon_Enter_id)


        Catch ex As Exception

        End Try
    End Sub


    'GMapPolygon Event Click 

    Private Sub DORVANEXMap_OnPolygonClick(item As GMapPolygon, e As MouseEventArgs) Handles DORVANEXMap.OnPolygonClick

        ' Ignored while placing new outlets or demographics. Otherwise the clicked coordinates go
        ' into lat and lng, and objectsMark is left holding only one transparent marker at that
        ' point.
        If TSB_NewOutlet.Checked = True Or tchNewDemographics.Checked Then Exit Sub


        lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
        lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng

        objectsMark.Markers.Clear()

        Dim bitmap = TryCast(Image.FromFile(Logos_Dir & "MARKERTRANSPARENTE.png"), Bitmap)
        Dim mMarker As GMapMarker
        mMarker = New GMapMarkerImage(New PointLatLng(lat, lng), bitmap, False)
        objectsMark.Markers.Add(mMarker)
        DORVANEXMap.Refresh()

    End Sub


    ''' <summary>
    ''' Toggles the pen of each rectangle marker in the objects layer between red and blue. A pen of
    ''' any other colour turns red on the first tick.
    ''' </summary>
    Private Sub blinkTimer_Tick(sender As System.Object, e As System.EventArgs)
        For Each item In objects.Markers

            If TypeOf item Is BGGmapMarkerRect Then
                Dim mark = TryCast(item, BGGmapMarkerRect)
                With mark
                    If .Pen.Color = Color.Red Then
                        .Pen.Color = Color.Blue
                    Else
                        .Pen.Color = Color.Red
                    End If
                End With
            End If
        Next
        DORVANEXMap.Refresh()
    End Sub

    Private Sub Blick_Timer()


    End Sub


    ''' <summary>
    ''' Copies the screen area starting at the form's client origin, sized to the form's Width and
    ''' Height. Any failure returns Nothing.
    ''' </summary>
    Public Function ToImage() As Image
        Dim bmp As Bitmap = Nothing
        Try
            Using bitmap As New Bitmap(Width, Height)
                Using g As Graphics = Graphics.FromImage(bitmap)
                    Using gr As Graphics = CreateGraphics()

                        g.CopyFromScreen(PointToScreen(New Point()).X, PointToScreen(New Point()).Y, 0, 0, New Size(Width, Height))
                    End Using
                End Using
                ' Copied because the Using block disposes the drawn bitmap as soon as it ends.
                bmp = New Bitmap(bitmap)
            End Using
        Catch ex As Exception
            bmp = Nothing
        End Try
        Return bmp
    End Function


    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs)

        Dim frm As New FrmSelectLabels
        frm.Show(Me)


    End Sub


    ''' <summary>
    ''' The combo box items are map providers. DirectCast throws if the selected item is not a
    ''' GMapProvider.
    ''' </summary>
    Private Sub cboMapType_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cboMapType.SelectedIndexChanged
        DORVANEXMap.MapProvider = DirectCast(cboMapType.SelectedItem, GMapProvider)
    End Sub

    Private Sub loadThumbnail(curPos As PointLatLng)

    End Sub


    ''' <summary>
    ''' isCreateNewDemographic follows the switch, which OnPolygonClick checks through
    ''' tchNewDemographics.
    ''' </summary>
    Private Sub tchNewDemographics_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles tchNewDemographics.CheckedChanged

        isCreateNewDemographic = tchNewDemographics.Checked

    End Sub

    ''' <summary>
    ''' isCreateNewTraffic follows the new-traffic check box.
    ''' </summary>
    Private Sub tchNewTraffic_CheckedChanged(sender As Object, e As System.EventArgs) Handles CkBxNewTraffic.CheckedChanged
        isCreateNewTraffic = CkBxNewTraffic.Checked


    End Sub


End Class
