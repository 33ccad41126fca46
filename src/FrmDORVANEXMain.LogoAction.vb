' Handles the main form's outlet action button and a few toolbar and menu buttons. The action
' button reads the outlet picked in cboOutlets and branches on the action text in cboLogoAction,
' and for data entry and review also on Model, _AppID and version values. Each branch either opens
' a form, seeded with the outlet ID and usually the map, or draws a trade-area circle on
' Circle_Overlay. The shared state Outlet_Clicked, Active_TACTIC_ID and Active_Product links these
' handlers to the rest of the form, and resetting the tactic reloads the outlet markers.
Imports System.Data.SqlClient
Imports easyFACTS
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Runtime.Remoting.Contexts

Partial Public Class FrmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    ''' <summary>
    ''' Runs the action chosen in cboLogoAction for the selected outlet; action text that matches no
    ''' Case does nothing.
    ''' </summary>
    Private Sub btn_LogoAction_Click(sender As System.Object, e As System.EventArgs) Handles btn_LogoAction.Click
        Dim Selected_EDS_ID As Integer
        Try
            ' With no outlet selected it leaves before the wait cursor is set, so there is no
            ' cursor to restore.
            If cboOutlets.SelectedIndex = -1 Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Selected_EDS_ID = cboOutlets.ComboBox.SelectedValue
            ' Outlet_Clicked keeps the ID as text because it is concatenated into the SQL strings
            ' and passed to the iniID calls below.
            Outlet_Clicked = CStr(Selected_EDS_ID)
            Select Case cboLogoAction.Text
                Case "Photo"
                    Dim frmPhotos As New MyPhotos1
                    frmPhotos.iniID(Selected_EDS_ID, DORVANEXMap)
                    frmPhotos.Show()
                Case "RO Data"
                    If Model = "JPCST" Then 'Change the test code to select the New RETAIL OUTLET FORM JPCST added on Nov 2022
                        If _AppID = Utilities.AppID.Analyzer Then
                            ' For the analyzer, version_RO_FORM picks the form: 0 opens
                            ' frmJP_Analyzer through the shared frmOpenForm field, and any value
                            ' other than 0 or 1 opens the survey form.
                            If version_RO_FORM = 1 Then
                            ElseIf version_RO_FORM = 0 Then


                                frmOpenForm = New frmJP_Analyzer

                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            Else
                                Dim frmJP_Data_entry As New frmJP_Survey
                                frmJP_Data_entry.iniID(Outlet_Clicked, DORVANEXMap)
                                frmJP_Data_entry.Show(Me)

                            End If

                        ElseIf _AppID = Utilities.AppID.Planner Then
                            ' In the planner, a non-zero active tactic is handed to the form
                            ' before iniID gives it the outlet.
                            Dim Frm_Planner As New frmRO_JP_Planner
                            If Active_TACTIC_ID > 0 Then
                                Frm_Planner.set_is_a_Tactic(Active_TACTIC_ID)
                            End If
                            Frm_Planner.iniID(Outlet_Clicked)
                            Frm_Planner.Show()
                        ElseIf _AppID = Utilities.AppID.Survey Then
                            Dim frmJP_Data_entry As New frmJP_Survey
                            frmJP_Data_entry.iniID(Outlet_Clicked, DORVANEXMap)
                            frmJP_Data_entry.Show(Me)
                        End If
                    ElseIf Model = "CLSUPER" Then

                    ElseIf Model = "LAGAS" Then
                        If _AppID = Utilities.AppID.Analyzer Then
                            ' Version1 of 11 or higher selects the newer gas analyzer form, and
                            ' lower values select frmLAGAS_2Tabs.
                            If Version1 >= 11 Then

                                frmOpenForm = New frmGasLatNew2analyzer
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            Else


                                frmOpenForm = New frmLAGAS_2Tabs

                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
                            End If
                        ElseIf _AppID = Utilities.AppID.Planner Then

                            ' The planner applies the same Version1 cutoff, and both planner forms
                            ' get the active tactic only when it is above 0.
                            If Version1 >= 11 Then
                                frmOpenForm = New frmGasLatNew2planner
                                If Active_TACTIC_ID > 0 Then
                                    frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                                End If
                                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                                frmOpenForm.Show(Me)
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
                Case "Review"
                        ' The repeated text test always holds here, so only the Planner app reacts
                        ' to Review and the other apps do nothing.
                        If cboLogoAction.Text = "Review" And _AppID = Utilities.AppID.Planner Then
                            ' LAGAS and NAGAS outlets open OUTLET_REVIEW, and every other model
                            ' opens Outlet_ViewerCST, both seeded with the same outlet ID.
                            If Model = "LAGAS" Or Model = "NAGAS" Then
                                Dim frmReview As New OUTLET_REVIEW
                                frmReview.setselectedEDS_ID(Selected_EDS_ID)
                                frmReview.iniID(Selected_EDS_ID, DORVANEXMap)
                                frmReview.Show()
                            Else
                                Dim frmViewer As New Outlet_ViewerCST
                                frmViewer.setselectedEDS_ID(Selected_EDS_ID)
                                frmViewer.iniID(Selected_EDS_ID, DORVANEXMap)
                                frmViewer.Show()
                            End If
                        End If

                Case "Trade Area"
                    ' The analyzer draws the circle and then runs a distance query over all
                    ' outlets, while the other apps filter on a CR field and may open a report.
                    If _AppID = Utilities.AppID.Analyzer Then
                        Dim OutlData As DataTable
                        ' Rows(0) is read directly, so an outlet ID with no OUTL row raises an
                        ' exception that the Catch below shows as a message.
                        OutlData = QueryView("Select laty_num, lonx_num, OUTL_NAME From OUTL Where OUTL_ID=" & Outlet_Clicked)
                        Dim coord As New GMap.NET.PointLatLng(OutlData.Rows(0)("laty_num"), OutlData.Rows(0)("lonx_num"))
                        Dim _ProductPoly As GMapPolygon
                        Dim _Distance As Double
                        ' Any unit other than KM is passed on as stored, and KM is divided by
                        ' 1.609344 to convert it to miles. For example, 16.09344 km becomes 10.
                        If My.Settings.TA_UNIT <> "KM" Then
                            _Distance = My.Settings.TA_Distance
                        Else
                            _Distance = My.Settings.TA_Distance / 1.609344
                        End If

                        _ProductPoly = New GMapPolygon(DrawCircleSCB(coord, _Distance), "polygon")
                        ' A transparency setting of 0 falls back to alpha 50, and any other value
                        ' is used as the alpha of TA_COLOR.
                        _ProductPoly.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <> 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                        _ProductPoly.Stroke = New Pen(Color.Black, 3)
                        ' Tag combines the marker "T.A.|" with the outlet ID, for example
                        ' "T.A.|42", while Name holds only the ID.
                        _ProductPoly.Tag = "T.A.|" & Outlet_Clicked
                        _ProductPoly.Name = Outlet_Clicked
                        Circle_Overlay.Polygons.Add(_ProductPoly)

                        Dim OUTL_LABEL As DataTable
                        ' Takes the label columns flagged TA_AVAILABLE, in TA_SORT_ORDER, and uses
                        ' the english column when the Language column is empty.
                        OUTL_LABEL = QueryView("select NameID, if(" & Language & " = '',english," & Language & ") from OUTL_LABEL where TA_AVAILABLE=1 order by TA_SORT_ORDER")
                        Dim NAMEID_Fields As String = ""
                        Dim Query_TA As String
                        Dim TA_Table As DataTable
                        ' Builds a comma-separated select list of "column as 'label'", with no
                        ' comma before the first item. For example, rows (SALES, Sales) and (VOL,
                        ' Volume) give "SALES as 'Sales',VOL as 'Volume'".
                        For m = 0 To OUTL_LABEL.Rows.Count - 1
                            If m = 0 Then
                                NAMEID_Fields = NAMEID_Fields & OUTL_LABEL.Rows(m)(0) & " as '" & OUTL_LABEL.Rows(m)(1) & "'"
                            Else
                                NAMEID_Fields = NAMEID_Fields & "," & OUTL_LABEL.Rows(m)(0) & " as '" & OUTL_LABEL.Rows(m)(1) & "'"
                            End If
                        Next
                        ' When no label is available, it stops here with a message, after the
                        ' circle has already been added to the overlay.
                        If NAMEID_Fields.Length = 0 Then
                            MsgBox("T.A. summary doesn't have any fields selected.")
                            Exit Sub
                        End If

                        ' Coordinates are written with the invariant culture so the decimal
                        ' separator in the SQL is always a dot. GetDistance both filters and
                        ' orders outlets around the centre, and the left join keeps outlets with
                        ' no VVSR_TAC row for Active_Product at tactic 0.
                        Query_TA = "Select 1 as Row, " & NAMEID_Fields & ", GetDistance(" & Convert.ToString(OutlData.Rows(0)("laty_num"), Globalization.CultureInfo.InvariantCulture) &
                                   ", " & Convert.ToString(OutlData.Rows(0)("lonx_num"), Globalization.CultureInfo.InvariantCulture) & ", OUTL.LATY_NUM, OUTL.LONX_NUM)  " &
                                   " As Dist " &
                                   " FROM OUTL LEFT join VVSR_TAC on (OUTL.OUTL_ID=VVSR_TAC.OUTL_ID " &
                                   " And VVSR_TAC.Ref_Prod=" & Active_Product & " And VVSR_TAC.Tactic_ID=0) " &
                                   " where(GetDistance(" & Convert.ToString(OutlData.Rows(0)("laty_num"), Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(OutlData.Rows(0)("lonx_num"), Globalization.CultureInfo.InvariantCulture) &
                                   ", OUTL.LATY_NUM, OUTL.LONX_NUM) < "
                        ' The radius is converted again with the same rule as the circle, so the
                        ' query limit and the drawn circle match.
                        If My.Settings.TA_UNIT <> "KM" Then
                            _Distance = My.Settings.TA_Distance
                        Else
                            _Distance = My.Settings.TA_Distance / 1.609344
                        End If
                        Query_TA = Query_TA & _Distance.ToString(Globalization.CultureInfo.InvariantCulture) & ") " &
                                   " Order by GetDistance(" & Convert.ToString(OutlData.Rows(0)("laty_num"), Globalization.CultureInfo.InvariantCulture) & ", " & Convert.ToString(OutlData.Rows(0)("lonx_num"), Globalization.CultureInfo.InvariantCulture) & ", OUTL.LATY_NUM, OUTL.LONX_NUM)"
                        TA_Table = queryDataTable(Query_TA)
                    Else
                        Dim TA_Field As String = ""
                        ' TA_Source 0 compares CR.ATCF with the radius, and any other value
                        ' compares CR.CONV_RATE.
                        If My.Settings.TA_Source = 0 Then
                            TA_Field = "ATCF"
                        Else
                            TA_Field = "CONV_RATE"
                        End If
                        Dim OutlData As DataTable
                        OutlData = QueryView("Select OUTL_ID, LATY_NUM, LONX_NUM   FROM VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID     Where(VVSR_TAC.TACTIC_ID = 10)  AND CR." & TA_Field & "<=" & If(My.Settings.TA_UNIT <> "KM", My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344).ToString(Globalization.CultureInfo.InvariantCulture) & " And CR.FR_OUTL_ID=" & Outlet_Clicked & " AND REF_PROD =" & CStr(Active_Product) & "; ")
                        ' The circle is centred on the chosen outlet.
                        Dim CentreData As DataTable = QueryView("Select laty_num, lonx_num From OUTL Where OUTL_ID=" & Outlet_Clicked)
                        Dim coord As New GMap.NET.PointLatLng(CentreData.Rows(0)("laty_num"), CentreData.Rows(0)("lonx_num"))
                        Dim _ProductPoly As GMapPolygon

                        ' Applies the same KM-to-miles rule inline for the circle radius.
                        _ProductPoly = New GMapPolygon(DrawCircleSCB(coord, If(My.Settings.TA_UNIT <> "KM", My.Settings.TA_Distance, My.Settings.TA_Distance / 1.609344)), "polygon")
                        _ProductPoly.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency <> 0, My.Settings.TA_Transparency, 50), My.Settings.TA_COLOR))
                        _ProductPoly.Stroke = New Pen(Color.Black, 3)
                        _ProductPoly.Tag = "T.A.|" & Outlet_Clicked
                        _ProductPoly.Name = Outlet_Clicked
                        Circle_Overlay.Polygons.Add(_ProductPoly)

                        ' The review report opens only when the TA_REVIEW_RPT setting is on and
                        ' the app is the Planner.
                        If My.Settings.TA_REVIEW_RPT And _AppID = Utilities.AppID.Planner Then
                            Dim ShowTAreviewReport As New FRM_Trade_AREA_VV
                            ShowTAreviewReport.IniID(CInt(Outlet_Clicked))
                            ShowTAreviewReport.Show()
                        End If

                    End If

                Case "Vol Chart"
                    Graph_Tooltip(Selected_EDS_ID, DORVANEXMap)

                Case "Street View"
                    Dim FrmStreet As New FrmStreetViewGoogle
                    ' Reads the outlet's latitude and longitude with two identical queries, column
                    ' 0 and column 1, and passes them as Single along with the outlet ID.
                    FrmStreet.ini_(CSng(QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0)(0)), CSng(QueryView("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=" & Outlet_Clicked).Rows(0)(1)), CInt(Outlet_Clicked))
                    FrmStreet.Width = Me.Width
                    FrmStreet.Height = Me.Height
                    FrmStreet.Show()
                    ' Once the Street View form is shown, the map is recentred on the coordinates
                    ' exposed by that form.
                    DORVANEXMap.Position = New GMap.NET.PointLatLng(FrmStreet._Latitudes, FrmStreet._Longitudes)
            End Select

        Catch ex As Exception
            ' Any failure in a branch is shown as a message box, and the cursor is then restored
            ' below.
            MsgBox(ex.Message)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the trend form owned by the main form.
    ''' </summary>
    Private Sub TS_BTN_TREND_Click(sender As System.Object, e As System.EventArgs) Handles TS_BTN_TREND.Click
        Dim Frm = New frmTrend
        Frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Opens the ranking list for the active tactic, passing the tactic ID as text and an empty
    ''' second argument.
    ''' </summary>
    Private Sub ToolStripButton6_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        With New frm_Quad_Rank_List
            .ini(CStr(Active_TACTIC_ID), "", DORVANEXMap)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Opens the all-brands quadrant form with the map and the active tactic.
    ''' </summary>
    Private Sub ToolStripButton7_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton7.Click

        With New frmQuadAllBrands
            .ini_(DORVANEXMap, Active_TACTIC_ID)
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Returns to the base case: the tactic ID is set to 0 before the markers for Active_Product
    ''' are reloaded with an empty last argument, and the status text is updated.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Active_TACTIC_ID = 0

        Load_Dt_OUTL_Markers(Active_Product, tbAutoComplete, cboOutlets, ImageList1, "")
        TS_TXT_ACTIVE_CASE.Text = "BASE CASE"
    End Sub

    ''' <summary>
    ''' Delegates saving of the drawn polygons to Save_BCGPOLY_MYSQL.
    ''' </summary>
    Private Sub SaveBCGPOLYToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveBCGPOLYToolStripMenuItem.Click
        Save_BCGPOLY_MYSQL()
    End Sub


    ''' <summary>
    ''' Copies the shown coordinates without parentheses, so "(10.5, -66.9)" becomes "10.5, -66.9".
    ''' Because the clipboard is cleared first, empty text leaves it empty.
    ''' </summary>
    Private Sub TS_LATLON_TXT_Click(sender As Object, e As EventArgs) Handles TS_LATLON_TXT.Click
        Clipboard.Clear()
        If TS_LATLON_TXT.Text.Replace("(", "").Replace(")", "").Trim <> "" Then Clipboard.SetText(TS_LATLON_TXT.Text.Replace("(", "").Replace(")", "").Trim)
    End Sub

End Class
