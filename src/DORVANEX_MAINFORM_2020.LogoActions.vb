' Runs the action chosen in the logo-action combo box for the outlet selected in the outlets combo
' box, and holds a few toolbar handlers that open tool windows over the shared map control. The
' main handler stores the outlet id in Outlet_Clicked. It then branches on the action text, and
' for data forms also on Model and _AppID, to open a viewer or editor, draw a trade-area circle on
' Circle_Overlay, show a volume chart or open street view. Forms get the outlet id and DORVANEXMap
' through their init methods before Show is called, and any exception is reported in a message
' box.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Syncfusion.Windows.Forms.Tools

Partial Public Class DORVANEX_MAINFORM_2020
    Inherits RibbonForm

    ''' <summary>
    ''' When no outlet is selected the handler returns before the wait cursor is set. Otherwise the
    ''' cursor is reset after the Try block, which also happens after an exception has been shown.
    ''' </summary>
    Private Sub Btn_LogoAction_Click(sender As Object, e As EventArgs)
        Try
            If cboOutlets.SelectedIndex = -1 Then
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor
            ' The selected value is taken as the outlet id; a value CInt cannot convert throws and
            ' is reported by the Catch. It is copied into the form-level Outlet_Clicked, which the
            ' forms and queries below read.
            Dim OUTLID As Integer = CInt(cboOutlets.ComboBox.SelectedValue)
            Outlet_Clicked = OUTLID
            If cboLogoAction.Text = "Photo" Then
                Dim OBJ As New MyPhotos1
                OBJ.iniID(OUTLID, DORVANEXMap)
                OBJ.Show()
            ElseIf cboLogoAction.Text = "RO Data" Then
                ' Combinations of Model and _AppID that have no branch here fall through without
                ' opening anything.
                If Model = "JPCST" Then
                    If _AppID = Utilities.AppID.Analyzer Then
                        'Editor

                        If version_RO_FORM = 1 Then
                            'FORMA NUEVA 
                        ElseIf version_RO_FORM = 0 Then
                            ' frmOpenForm is a form-level field, so each form opened this way
                            ' replaces the reference to the one before. Show(Me) makes the main
                            ' form its owner.
                            frmOpenForm = New frmJP_Analyzer
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)
                        Else
                            Dim OBJ As New frmJP_Survey
                            OBJ.iniID(Outlet_Clicked, DORVANEXMap)
                            OBJ.Show(Me)
                        End If

                    ElseIf _AppID = Utilities.AppID.Planner Then
                        'Viewer
                        Dim OBJ As New frmRO_JP_Planner

                        ' A positive Active_TACTIC_ID is handed to the form before its init calls;
                        ' zero or less skips the call.
                        If Active_TACTIC_ID > 0 Then
                            OBJ.set_is_a_Tactic(Active_TACTIC_ID)
                        End If
                        ' This form takes the map and owner in INI and the outlet id in a separate
                        ' iniID, unlike the others, which take both in one call.
                        OBJ.INI(DORVANEXMap, Me)
                        OBJ.iniID(Outlet_Clicked)
                        OBJ.Show()
                    ElseIf _AppID = Utilities.AppID.Survey Then
                        Dim OBJ As New frmJP_Survey
                        OBJ.iniID(Outlet_Clicked, DORVANEXMap)
                        OBJ.Show(Me)
                    End If
                ElseIf Model = "CLSUPER" Then

                ElseIf Model = "LAGAS" Then
                    If _AppID = Utilities.AppID.Analyzer Then
                        'Editor
                        If Version1 >= 11 Then

                            ' A Version1 of 11 or more selects the newer gas forms for both editor
                            ' and planner. For example, 10 opens frmLAGAS_2Tabs here.
                            frmOpenForm = New frmGasLatNew2analyzer
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)
                        Else
                            frmOpenForm = New frmLAGAS_2Tabs
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)
                        End If

                    ElseIf _AppID = Utilities.AppID.Planner Then
                        If Version1 >= 11 Then
                            frmOpenForm = New frmGasLatNew2planner
                            If Active_TACTIC_ID > 0 Then
                                frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                            End If
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)
                            'Viewer
                        Else

                            frmOpenForm = New frmGasLat
                            If Active_TACTIC_ID > 0 Then
                                frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                            End If
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)
                        End If

                    End If
                End If

            ElseIf cboLogoAction.Text = "Review" And _AppID = Utilities.AppID.Planner Then
                ' Review only acts in the Planner app. LAGAS and NAGAS use OUTLET_REVIEW and every
                ' other model uses Outlet_ViewerCST, and both receive the id as the selected EDS
                ' id and as the outlet id.
                If Model = "LAGAS" Or Model = "NAGAS" Then
                    Dim OBJ_LAGAS As New OUTLET_REVIEW
                    OBJ_LAGAS.setselectedEDS_ID(OUTLID)
                    OBJ_LAGAS.iniID(OUTLID, DORVANEXMap)
                    OBJ_LAGAS.Show()
                Else
                    Dim OBJ As New Outlet_ViewerCST
                    OBJ.setselectedEDS_ID(OUTLID)
                    OBJ.iniID(OUTLID, DORVANEXMap)
                    OBJ.Show()
                End If

            ElseIf cboLogoAction.Text = "Trade Area" Then
                If _AppID = Utilities.AppID.Analyzer Then
                    'Editor
                    Dim OUTLS As DataTable = BD.QueryView("Select laty_num, lonx_num, OUTL_NAME From OUTL Where OUTL_ID=" & Outlet_Clicked)
                    ' Rows(0) needs the outlet to exist in OUTL; an empty result throws and is
                    ' reported by the Catch.
                    Dim Position As PointLatLng = New PointLatLng(OUTLS.Rows(0).Item("laty_num"), OUTLS.Rows(0).Item("lonx_num"))
                    Dim rads As Double
                    ' Any unit other than KM is used as stored. KM is divided by 1.609344 km per
                    ' mile, so 8 km becomes about 4.97.
                    If My.Settings.TA_UNIT <> "KM" Then
                        rads = My.Settings.TA_Distance
                    Else
                        rads = My.Settings.TA_Distance / 1.609344
                    End If

                    Dim gmp As GMapPolygon = New GMapPolygon(DrawCircleSCB(Position, rads), "polygon")

                    ' Alpha comes from TA_Transparency, with 0 replaced by 50 out of 255 so the
                    ' fill never becomes fully transparent.
                    gmp.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <> 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                    gmp.Stroke = New Pen(Color.Black, 3)
                    ' Tag joins the marker T.A. and the outlet id with a pipe, for example
                    ' T.A.|42, while Name holds the id alone.
                    gmp.Tag = "T.A.|" & Outlet_Clicked

                    gmp.Name = Outlet_Clicked
                    Circle_Overlay.Polygons.Add(gmp)

                    ' Reads the labels flagged for the trade-area summary in TA_SORT_ORDER order.
                    ' The SQL if() falls back to the english column when the column named by
                    ' Language is empty.
                    Dim DT2 As DataTable = BD.QueryView("select NameID, if(" & Language & " = '',english," & Language & ") from OUTL_LABEL where TA_AVAILABLE=1 order by TA_SORT_ORDER")
                    Dim Fields As String = ""
                    ' Builds a select list of each NameID aliased by its label. Rows (A, Sales)
                    ' and (B, Vol) give A as 'Sales',B as 'Vol', with the comma added only from
                    ' the second row on.
                    For f = 0 To DT2.Rows.Count - 1

                        If f = 0 Then
                            Fields = Fields & DT2.Rows(f).Item(0) & " as '" & DT2.Rows(f).Item(1) & "'"
                        Else
                            Fields = Fields & "," & DT2.Rows(f).Item(0) & " as '" & DT2.Rows(f).Item(1) & "'"
                        End If


                    Next
                    ' With no flagged labels the select list would be empty and the query would
                    ' not parse, so the user is told and the handler stops.
                    If Fields.Length = 0 Then
                        MsgBox("T.A. summary doesn't have any fields selected.")
                        Exit Sub
                    End If
                    ' Coordinates are written with the invariant culture so decimals keep a dot
                    ' whatever the Windows locale. The query returns outlets whose GetDistance
                    ' from the centre is below the radius, nearest first, each left-joined to its
                    ' VVSR_TAC row for Active_Product and tactic 0.
                    Dim Querystring As String = "Select 1 as Row, " & Fields & ", GetDistance(" & Convert.ToString(OUTLS.Rows(0).Item("laty_num"), Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(OUTLS.Rows(0).Item("lonx_num"), Globalization.CultureInfo.InvariantCulture) & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                            " As Dist " &
                                                         " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                                         " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=0) " &
                                                         " where(GetDistance(" & Convert.ToString(OUTLS.Rows(0).Item("laty_num"), Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(OUTLS.Rows(0).Item("lonx_num"), Globalization.CultureInfo.InvariantCulture) & ", OUTL.LATY_NUM, OUTL.LONX_NUM) < "
                    ' Recomputes the same converted radius for the WHERE clause.
                    If My.Settings.TA_UNIT <> "KM" Then
                        rads = My.Settings.TA_Distance
                    Else
                        rads = My.Settings.TA_Distance / 1.609344
                    End If

                    Querystring = Querystring & rads.ToString(Globalization.CultureInfo.InvariantCulture) & ") " &
                                                         " Order by GetDistance(" & Convert.ToString(OUTLS.Rows(0).Item("laty_num"), Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(OUTLS.Rows(0).Item("lonx_num"), Globalization.CultureInfo.InvariantCulture) & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"

                    Dim DT As DataTable = BD.queryDataTable(Querystring)
                Else
                    Dim ATType As String = ""
                    ' A TA_Source of 0 compares the ATCF column of CR, and any other value
                    ' compares CONV_RATE, against the same unit-converted distance used for the
                    ' circle.
                    If My.Settings.TA_Source = 0 Then ATType = "ATCF" Else ATType = "CONV_RATE"
                    Dim OUTLS As DataTable = BD.QueryView("Select OUTL_ID, LATY_NUM, LONX_NUM " &
                                  "  FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID     Where(VVSR_TAC.TACTIC_ID = 10) " &
                                  " AND CR." & ATType & "<=" & If(My.Settings.TA_UNIT <> "KM", My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344).ToString(Globalization.CultureInfo.InvariantCulture) & " And CR.FR_OUTL_ID=" & Outlet_Clicked & " AND REF_PROD =" & Active_Product & "; ")
                    ' The circle is centred on the chosen outlet.
                    Dim CentreData As DataTable = BD.QueryView("Select laty_num, lonx_num From OUTL Where OUTL_ID=" & Outlet_Clicked)
                    Dim Position As PointLatLng = New PointLatLng(CentreData.Rows(0).Item("laty_num"), CentreData.Rows(0).Item("lonx_num"))
                    Dim rads As Double
                    If My.Settings.TA_UNIT <> "KM" Then
                        rads = My.Settings.TA_Distance
                    Else
                        rads = My.Settings.TA_Distance / 1.609344
                    End If
                    Dim gmp As GMapPolygon = New GMapPolygon(DrawCircleSCB(Position, rads), "polygon")

                    gmp.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <> 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                    gmp.Stroke = New Pen(Color.Black, 3)
                    gmp.Tag = "T.A.|" & Outlet_Clicked

                    gmp.Name = Outlet_Clicked
                    Circle_Overlay.Polygons.Add(gmp)
                    ' The review report opens only when TA_REVIEW_RPT is set and the app is
                    ' Planner; the circle is drawn either way.
                    If My.Settings.TA_REVIEW_RPT And _AppID = Utilities.AppID.Planner Then
                        Dim CLL As New FRM_Trade_AREA_VV

                        CLL.IniID(Outlet_Clicked)
                        CLL.Show()
                    End If

                End If
            ElseIf cboLogoAction.Text = "Vol Chart" Then
                Graph_Tooltip(OUTLID, DORVANEXMap)
            ElseIf cboLogoAction.Text = "Street View" Then

                Dim OBJ As New NewStreet_View
                ' Column 0 (LATY_NUM) is passed as latitude and column 1 (LONX_NUM) as longitude,
                ' with the outlet id as the third argument.
                OBJ.ini_(BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(0), BD.QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0).Item(1), Outlet_Clicked)
                OBJ.Width = Me.Width
                OBJ.Height = Me.Height
                OBJ.Show()
                ' Once the street-view form is shown, the map is recentred on the coordinates that
                ' form exposes.
                DORVANEXMap.Position = New PointLatLng(OBJ._Latitude, OBJ._Longitude)

            End If
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' A new window instance with no owner is created on every click.
    ''' </summary>
    Private Sub Ts_btn_AutomaticTactic_Click(sender As Object, e As EventArgs)
        Dim FrmAutoTAC As New frmAutoTactics2
        FrmAutoTAC.Show()
    End Sub

    Private Sub Ts_btn_Template_Click(sender As Object, e As EventArgs)
        Dim FrmTAC As New FrmTemplates
        FrmTAC.Show()
    End Sub
    Private Sub DrawPoliesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DrawPoliesToolStripMenuItem.Click

        Draw_Polies(DORVANEXMap, "D_Estratos2", "Coords", "Localidad")


    End Sub

    Private Sub LoadKML_TS_btn_Clicl(sender As Object, e As EventArgs)

        Dim Form1 As New frmKMLlayers1
        ' The KML layer form gets the map before it is shown, with the main form as its owner.
        Form1.INI(DORVANEXMap)
        Form1.Show(Me)

    End Sub

    Private Sub TravelToolStripButton65_Click(sender As Object, e As EventArgs)

        Dim Iso As New IsoChrones
        ' The isochrone calculation is centred on the current map position rather than the
        ' selected outlet, and it receives TA_Distance exactly as stored in settings.
        Iso.Calc_ISO_DIST(DORVANEXMap.Position.Lat, DORVANEXMap.Position.Lng, My.Settings.TA_Distance)

    End Sub

End Class
