' Partial main ribbon form handlers that translate control captions and drive the GMap.NET map
' view and its overlay layers. Translate_Form_Controls rewrites captions through Translated_Str
' for classic controls, menus and the Syncfusion ribbon. The map handlers share state such as
' NewCenter, Prev_Center, lastZoom and the overlay objects. Traffic and demographic layers are
' loaded lazily the first time they are switched on and only toggled afterwards. The outlet combo,
' layer checkboxes and ribbon buttons recentre the map, show or hide overlays, or open child forms
' seeded with the map or the current centre.
Partial Public Class DORVANEX_MAINFORM_2020
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

#Region "Form DORVANEX"

#Region "Functions"

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

        ' Copies the picked entry into the outlet combo as text and hides the list.
        Me.cboOutlets.Text = Me.ListBox1.SelectedItem.ToString
        Me.ListBox1.Visible = False

    End Sub

    ''' <summary>
    ''' Translate the String in the controls in the form.
    ''' </summary>
    Public Sub Translate_Form_Controls()
        ' OLD RIBBON 

        For Each ctrl As Control In Me.Controls
            ' TypeName compares the exact runtime type name, so subclasses of these controls are
            ' not matched, and only one level of GroupBox children is visited.
            If TypeName(ctrl) = "GroupBox" Then
                For Each c In ctrl.Controls
                    If TypeName(c) = "Label" Or TypeName(c) = "Button" Or TypeName(c) = "CheckBox" Then
                        Try
                            ' A failing caption reports its message in a box and the loop goes on
                            ' with the next control.
                            c.Text = Translated_Str(c.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            ElseIf TypeName(ctrl) = "Label" Or TypeName(ctrl) = "Button" Or TypeName(ctrl) = "CheckBox" Then
                Try
                    ctrl.Text = Translated_Str(ctrl.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
            If TypeName(ctrl) = "MenuStrip" Then
                Dim ms As MenuStrip = ctrl
                Try
                    ' Only top-level menu items and their direct drop-down items are translated;
                    ' deeper submenus keep their text.
                    For Each d As ToolStripMenuItem In ms.Items
                        Try

                            d.Text = Translated_Str(d.Text)

                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        For Each z As ToolStripItem In d.DropDownItems
                            Try
                                z.Text = Translated_Str(z.Text)
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        Next
                    Next
                Catch ex As Exception

                End Try
            End If
        Next

        '****************************************************************

        For Each s As Syncfusion.Windows.Forms.Tools.ToolStripTabItem In DORVANEXRibbon.Header.MainItems

            ' The ribbon part has no Try, so a failing translation here ends the method with an
            ' exception.
            s.Text = Utilities.Translated_Str(s.Text)

            For Each tsEX As Syncfusion.Windows.Forms.Tools.ToolStripEx In s.Panel.Controls

                tsEX.Text = Utilities.Translated_Str(tsEX.Text)

                For checkbtoolstripes As Integer = 0 To tsEX.Items.Count - 1
                    ' Items are addressed by index and every ToolStripEx item is translated
                    ' whatever its type.
                    tsEX.Items(checkbtoolstripes).Text = Utilities.Translated_Str(tsEX.Items(checkbtoolstripes).Text)

                Next
            Next

        Next

    End Sub

    ''' <summary>
    ''' Resets all 21 zoom buttons to RoyalBlue and then colours only the one matching zoom; a zoom
    ''' outside 1 to 21 leaves all of them RoyalBlue.
    ''' </summary>
    Private Sub ChangeColorTsZoom(ByVal zoom As Integer, ByVal color As Color)
        Me.tsZoom1.BackColor = Color.RoyalBlue
        Me.tsZoom2.BackColor = Color.RoyalBlue
        Me.tsZoom3.BackColor = Color.RoyalBlue
        Me.tsZoom4.BackColor = Color.RoyalBlue
        Me.tsZoom5.BackColor = Color.RoyalBlue
        Me.tsZoom6.BackColor = Color.RoyalBlue
        Me.tsZoom7.BackColor = Color.RoyalBlue
        Me.tsZoom8.BackColor = Color.RoyalBlue
        Me.tsZoom9.BackColor = Color.RoyalBlue
        Me.tsZoom10.BackColor = Color.RoyalBlue
        Me.tsZoom11.BackColor = Color.RoyalBlue
        Me.tsZoom12.BackColor = Color.RoyalBlue
        Me.tsZoom13.BackColor = Color.RoyalBlue
        Me.tsZoom14.BackColor = Color.RoyalBlue
        Me.tsZoom15.BackColor = Color.RoyalBlue
        Me.tsZoom16.BackColor = Color.RoyalBlue
        Me.tsZoom17.BackColor = Color.RoyalBlue
        Me.tsZoom18.BackColor = Color.RoyalBlue
        Me.tsZoom19.BackColor = Color.RoyalBlue
        Me.tsZoom20.BackColor = Color.RoyalBlue
        Me.tsZoom21.BackColor = Color.RoyalBlue

        Select Case zoom
            Case 1
                Me.tsZoom1.BackColor = color
            Case 2
                Me.tsZoom2.BackColor = color
            Case 3
                Me.tsZoom3.BackColor = color
            Case 4
                Me.tsZoom4.BackColor = color
            Case 5
                Me.tsZoom5.BackColor = color
            Case 6
                Me.tsZoom6.BackColor = color
            Case 7
                Me.tsZoom7.BackColor = color
            Case 8
                Me.tsZoom8.BackColor = color
            Case 9
                Me.tsZoom9.BackColor = color
            Case 10
                Me.tsZoom10.BackColor = color
            Case 11
                Me.tsZoom11.BackColor = color
            Case 12
                Me.tsZoom12.BackColor = color
            Case 13
                Me.tsZoom13.BackColor = color
            Case 14
                Me.tsZoom14.BackColor = color
            Case 15
                Me.tsZoom15.BackColor = color
            Case 16
                Me.tsZoom16.BackColor = color
            Case 17
                Me.tsZoom17.BackColor = color
            Case 18
                Me.tsZoom18.BackColor = color
            Case 19
                Me.tsZoom19.BackColor = color
            Case 20
                Me.tsZoom20.BackColor = color
            Case 21
                Me.tsZoom21.BackColor = color
        End Select

    End Sub

#End Region

#Region "ComboBoxes"
    Private Sub cboOutlets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Empty text or the DataRowView type name means no real outlet is selected, and nothing
        ' runs while the app is loading.
        If cboOutlets.Text = "" Or cboOutlets.Text = "System.Data.DataRowView" Then Exit Sub
        If is_DORVANEXApp_Loading Then Exit Sub
        Me.ListBox1.Visible = False
        Try

            ' The text is expected as "id/rest"; for "125/Store A" the filter becomes "outl_id =
            ' 125 ".
            Dim spl() As String = cboOutlets.Text.Split("/")

            If dt_OUTL Is Nothing Then Exit Sub

            Dim FilterRows() As DataRow = dt_OUTL.Select("outl_id = " & spl(0) & " ", "outl_id asc")

            Dim I As Integer = 0
            Do While I < FilterRows.Length
                Dim FilterRow As DataRow = FilterRows(I)

                ' Null coordinates become 0 through NZ, and only the first matching row is used
                ' because the loop exits after one pass; with no match the map does not move.
                DORVANEXMap.Position = New GMap.NET.PointLatLng(NZ(FilterRow("laty_num"), 0), NZ(FilterRow("lonx_num"), 0))

                Exit Do
            Loop

        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "PLCE"

    Private Sub tsbCrearSequence_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Every toggle resets the sequence counter, whether the button is being checked or
        ' unchecked.
        Edit_Flujos_Sequence = 0

        If Me.tsbCrearSequence.Checked Then

            Dim s_Territory_ID As String = DORVANEXInputBox.DORVANEXCollectDataInput1("Please input a Territory ID:", "")

            If Not IsNumeric(s_Territory_ID) Then
                MsgBox("Must be numeric")
            Else
                ' Clears TC_TERRITORY and TC_ORDER on every FLUJOS row of that territory before a
                ' new sequence is built for it.
                BD.QueryUpdate("update FLUJOS set TC_TERRITORY=NULL, TC_ORDER=NULL where TC_TERRITORY=" & s_Territory_ID.ToString)
                Edit_Territory_ID = CInt(s_Territory_ID)
                Me.Text = "Create TC Sequence - TC_TERRITORY " & s_Territory_ID
            End If

        Else

            ' Unchecking restores the default title; Edit_Territory_ID keeps its last value.
            Me.Text = "DORVANEX Analyzer"

        End If

    End Sub

    Private Sub Traf_show_CheckedChanged_1(sender As Object, e As EventArgs)
        If Me.CkBx_Traffic_Show.Checked = True Then


            ' An empty overlay means traffic has never been loaded, so it is loaded once; after
            ' that the checkbox only toggles visibility.
            If Traffic_Overlay.Markers.Count = 0 Then

                Load_or_Display_Traffic()

            Else
                Traffic_Overlay.IsVisibile = True
            End If

        ElseIf Me.CkBx_Traffic_Show.Checked = False Then
            Traffic_Overlay.IsVisibile = False
        End If

        ' In Analyzer mode the traffic editing controls are visible only while traffic is shown.
        If _AppID = Utilities.AppID.Analyzer Then
            Me.tsbCrearSequence.Visible = Me.CkBx_Traffic_Show.Checked
            Me.ckbxMoveTraffic.Visible = Me.CkBx_Traffic_Show.Checked
            Me.CkBxNewTraffic.Visible = Me.CkBx_Traffic_Show.Checked
            Me.CkBox_Traffic_Label.Visible = Me.CkBx_Traffic_Show.Checked
        End If


    End Sub

#End Region

    Private Sub DORVANEXMap_DoubleClick(sender As Object, e As MouseEventArgs) Handles DORVANEXMap.DoubleClick
        ' The click point is converted before the zoom changes, because the pixel-to-coordinate
        ' mapping depends on the current zoom.
        lat = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lat
        lng = DORVANEXMap.FromLocalToLatLng(e.X, e.Y).Lng

        ' Left double-click zooms in by one level; any other button zooms out by one.
        If e.Button = MouseButtons.Left Then
            DORVANEXMap.Zoom += 1
        Else
            DORVANEXMap.Zoom -= 1
        End If
        Me.TS_LBL_ZOOM.Text = "  Zoom =" & DORVANEXMap.Zoom

        ' Recentres on the clicked point so the zoom happens around it rather than around the old
        ' centre.
        DORVANEXMap.Position = New GMap.NET.PointLatLng(lat, lng)

    End Sub

    Private Sub CkbxDisplayOUTL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Outlet_Overlay.IsVisibile = Me.ckbxDisplayOUTL.Checked
        ' Refresh forces a redraw so the visibility change shows at once.
        DORVANEXMap.Refresh()

    End Sub

    Private Sub DORVANEXMap_OnPositionChanged(ByVal point As GMap.NET.PointLatLng) Handles DORVANEXMap.OnPositionChanged

        ' Position updates are ignored while is_Tile_position_Fetch is set.
        If is_Tile_position_Fetch Then Exit Sub
        ''NVO
        Me.TS_LATLON_TXT.Visible = True
        Me.TS_LATLON_TXT.Text = "( " & DORVANEXRound(point.Lat, 6).ToString & ", " & DORVANEXRound(point.Lng, 6).ToString & ")"

        ' Shifts the current centre into Prev_Center before storing the new one, so the previous
        ' view stays available.
        Prev_Center = NewCenter
        NewCenter = point
        lastZoom = DORVANEXMap.Zoom

        ' The logo is placed from the view area's Lat/Lng corner at the current zoom, so it is
        ' redrawn on every move.
        Draw_DORVANEX_LOGO(New GMap.NET.PointLatLng(DORVANEXMap.ViewArea.Lat, DORVANEXMap.ViewArea.Lng), DORVANEXMap.Zoom)

    End Sub

    Private Sub CkBxDemographics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The setting can only switch demographic text on here; this handler never sets
        ' DisplayDemogText back to False.
        If My.Settings.DisplayTxtDemog Then
            DisplayDemogText = True
        End If

        If Me.ckbx_Demographics_TurnOn.Checked = True Then

            If Demographics_Overlay.Markers.Count = 0 Then

                ' First load takes records for the active tactic plus shared ones with TACTIC_ID
                ' 0.
                Load_or_Display_Demographic(" Where Tactic_ID=" & Active_TACTIC_ID & " or (TACTIC_ID=0)")

            Else

                ' The marker overlay and the area overlay are always shown or hidden together.
                Demographics_Overlay.IsVisibile = True

                Demographics_Overlay_areas.IsVisibile = True

            End If

        ElseIf Me.ckbx_Demographics_TurnOn.Checked = False Then
            Demographics_Overlay.IsVisibile = False

            Demographics_Overlay_areas.IsVisibile = False

        End If

        'Use the Dorvanex main and trealplan together
        If _AppID = Utilities.AppID.Analyzer Then
            Me.ckbxMoveDemographic.Visible = Me.ckbx_Demographics_TurnOn.Checked
            Me.tchNewDemographics.Visible = Me.ckbx_Demographics_TurnOn.Checked
        ElseIf _AppID = Utilities.AppID.Planner Then
            Me.ckbxMoveDemographic.Visible = False
            If Active_TACTIC_ID > 0 Then
                Me.tchNewDemographics.Visible = True
            Else
                Me.tchNewDemographics.Visible = False
            End If
        End If

    End Sub

    Private Sub TS_btn_Traf_Demog_settingsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim f As New frmLayerSettings
        f.INI(DORVANEXMap)


        ' The dialog is modal, so it is disposed only after the user closes it.
        f.ShowDialog()
        f.Dispose()


    End Sub

    Private Sub TSB_CREATE_THEMATIC_MAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim frmTheme As New frm_Theme

        ' Shown modeless, so the main form stays usable while the theme form is open.
        frmTheme.Show()

    End Sub

    Private Sub TS_btn_StreetView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim f As New NewStreet_View

        ' Opens at the last centre recorded by OnPositionChanged, narrowed to Single precision.
        f.ini_(CSng(NewCenter.Lat), CSng(NewCenter.Lng), 0)

        f.Width = Me.Width
        f.Height = Me.Height
        f.Show()
        ' Position is applied after Show so the new form lines up with the main form's corner.
        f.Top = Me.Top
        f.Left = Me.Left


    End Sub

    Private Sub TSB_Choose_Label_Click_1(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As New FrmSelectLabels
        frm.INI(False, DORVANEXMap) 'test


        frm.ShowDialog()

        ' The marker theme is rebuilt only when the dialog returns Yes; the map is refreshed
        ' either way.
        If frm.DialogResult = Windows.Forms.DialogResult.Yes Then
            Create_Marker_Theme(_Label, Me.ImageList1)
        End If


        DORVANEXMap.Refresh()


    End Sub

#End Region


End Class
