' Handles map actions on the main form for the clicked outlet and for drawn areas. It geocodes an
' outlet's address onto the map, marks an outlet for relocation and opens the outlet's detail
' form. It also rebuilds the links between polygon areas and the outlets or traffic points inside
' them. Outlet_Clicked and OUTL_POS pick the outlet these handlers act on. Markers go to the
' objectsMark, objects and objectsPoi overlays, and area membership is written to AREAS_OUTL and
' AREAS_FLUJOS through BD.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Data.SqlClient
Imports System.Math
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports MySqlBackup.MySqlBackup
Imports Syncfusion.XlsIO
Imports System.Drawing.Drawing2D
Imports ZALLALIA.MYBCG.NET
Imports Newtonsoft.Json

Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm


    Private Sub PLOTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PLOTToolStripMenuItem.Click
        Try

            Dim Full_ADDRESS As String = ""

            ' JPCST reads only the ADDRESS column (item 0). The other models join address,
            ' Municipio and Departamento with commas, and NZ turns a null result into an empty
            ' string.
            If Model = "JPCST" Then
                Full_ADDRESS = BD.QueryView("Select ADDRESS, OUTL_NAME from OUTL Where OUTL_ID=" & CLng(Outlet_Clicked)).Rows(0).Item(0)
            ElseIf Model = "LAGAS" Then
                Full_ADDRESS = NZ(BD.QueryView("Select Concat(ADDRESS, ',',Municipio,',',Departamento ) As Address From OUTL Where OUTL_ID=" & CLng(Outlet_Clicked)).Rows(0).Item(0), "")
            Else
                Full_ADDRESS = NZ(BD.QueryView("Select Concat(ADDRESS, ',',Municipio,',',Departamento) As Address From OUTL Where OUTL_ID=" & CLng(Outlet_Clicked)).Rows(0).Item(0), "")
            End If

            ' An empty address stops the handler before any geocoding request is made.
            If Full_ADDRESS = "" Then MsgBox("Outlet's Address is missing...") : Exit Sub

            Dim pp As GMap.NET.GeoCoderStatusCode
            ' GetPoint writes the geocoder status into pp and returns Nothing when no point is
            ' found.
            Dim pt As PointLatLng? = GMapProviders.GoogleMap.GetPoint(Full_ADDRESS, pp)

            ' Only an OK status gives the green marker and moves the map center to the point.
            If pt.HasValue AndAlso pp = GeoCoderStatusCode.OK Then

                Dim marker11 As GMapMarker
                marker11 = New GMarkerGoogle(pt.Value, GMarkerGoogleType.green)
                marker11.ToolTipText = Full_ADDRESS
                objectsMark.Markers.Add(marker11)

                DORVANEXMap.Position = New PointLatLng(pt.Value.Lat, pt.Value.Lng)
            End If

            ' A blue-dot marker is added for any returned point. An OK result therefore leaves a
            ' green and a blue-dot marker at the same spot with the same tooltip.
            If pt.HasValue Then
            Dim marker As GMapMarker
            marker = New GMarkerGoogle(pt.Value, GMarkerGoogleType.blue_dot)
            marker.ToolTipText = Full_ADDRESS

            objectsMark.Markers.Add(marker)
            End If

        Catch ex As Exception
            ' Any exception is shown as a message box. This includes Rows(0) on an empty result
            ' when the outlet id has no row.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub RelocateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelocateToolStripMenuItem.Click

        TS_LBL_STATUS.Text = "Relocating " & Outlet_Clicked
        TS_LBL_STATUS.Visible = True
        ' DoEvents lets the status label repaint before the handler returns.
        Application.DoEvents()

        ' The relocation state is kept in form fields: isMoveOutl marks a move as pending,
        ' Outlet_ToMove keeps the outlet id and currentOutlet keeps the marker at index OUTL_POS
        ' of Outlet_Overlay.
        isMoveOutl = True
        Outlet_ToMove = Outlet_Clicked
        currentOutlet = Outlet_Overlay.Markers.Item(OUTL_POS)

    End Sub

    ''' <summary>
    ''' The form is chosen by Model, then _AppID, then Version1 or version_RO_FORM. In the older
    ''' LAGAS branches the Dortavex market gets its own form. Under JPCST, version_RO_FORM = 1 opens
    ''' nothing.
    ''' </summary>
    Private Sub Open_RO_FORM()

        If Model = "LAGAS" Then
            If _AppID = Utilities.AppID.Analyzer Then
                ' With Version1 11 or higher, the Analyzer form is chosen without checking
                ' version_RO_FORM or the market name.
                If Version1 >= 11 Then
                    frmOpenForm = New frmGasLatNew2analyzer
                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                    frmOpenForm.Show(Me)
                Else
                    If version_RO_FORM = 1 Then
                        ' ToUpper makes the market comparison case-insensitive, so "Dortavex" and
                        ' "DORTAVEX" both match.
                        If Market_Name.ToUpper = "DORTAVEX" Then
                            frmOpenForm = New frmGASluanda_Survey
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show()
                        Else
                            frmOpenForm = New frmLA_GAS_SURVEY
                            frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                            frmOpenForm.Show(Me)
                        End If

                    ElseIf version_RO_FORM = 0 Then

                        frmOpenForm = New frmLAGAS_2Tabs
                        frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                        frmOpenForm.Show(Me)
                    Else
                        If Market_Name.ToUpper = "DORTAVEX" Then
                            frmOpenForm = New frmGASluanda_Survey
                            ' This Dortavex branch passes no map to iniID, unlike the
                            ' version_RO_FORM = 1 branch.
                            frmOpenForm.iniID(Outlet_Clicked)
                            frmOpenForm.Show(Me)
                        Else
                            ' frmOnePAGER is held in a local variable rather than frmOpenForm and
                            ' gets the outlet id converted to Integer.
                            Dim frm_mod As New frmOnePAGER
                            frm_mod.iniID(CInt(Outlet_Clicked))
                            frm_mod.Show()
                        End If
                    End If
                End If
            ElseIf _AppID = Utilities.AppID.Planner Then
                If Version1 >= 11 Then
                    frmOpenForm = New frmGasLatNew2planner
                    ' The tactic is set before iniID, so the form is already tied to the active
                    ' tactic when it loads the outlet.
                    If Active_TACTIC_ID > 0 Then frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                    frmOpenForm.Show(Me)
                Else
                    frmOpenForm = New frmGasLat
                    If Active_TACTIC_ID > 0 Then frmOpenForm.set_is_a_Tactic(Active_TACTIC_ID)
                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                    frmOpenForm.Show(Me)
                End If
            End If

        ElseIf Model = "JPCST" Then
            ' Planner is tested first, so version_RO_FORM only selects the form for other app IDs.
            If _AppID = Utilities.AppID.Planner Then
                Dim frm As New frmRO_JP_Planner
                If Active_TACTIC_ID > 0 Then frm.set_is_a_Tactic(Active_TACTIC_ID)
                frm.iniID(Outlet_Clicked)
                frm.Show()

            ElseIf version_RO_FORM = 1 Then
            ElseIf version_RO_FORM = 0 Then
                frmOpenForm = New frmJP_Analyzer
                frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
                frmOpenForm.Show(Me)
            Else
                Dim frm As New frmJP_Survey
                frm.iniID(Outlet_Clicked, DORVANEXMap)
                frm.Show(Me)
            End If
        End If

    End Sub

    Private Sub tsbRefreshPutlinPoly_Click(sender As Object, e As EventArgs) Handles tsbRefreshPutlinPoly.Click

        For Each pp As GMap.NET.WindowsForms.GMapPolygon In polygons.Polygons

            ' The polygon Tag holds the area id and is converted to Integer here.
            Dim AREA_ID As Integer = pp.Tag

            ' Existing links are deleted before any point is tested. An area with no outlets
            ' inside is therefore left with no rows at all.
            BD.QueryDelete("Delete From AREAS_OUTL where Area_ID=" & AREA_ID)
            Dim sq As String = "replace INTO AREAS_OUTL(OUTL_ID, AREA_ID) VALUES "
            Dim cont As Integer = 0

            For i As Integer = 0 To dt_OUTL.Rows.Count - 1

                ' NZ turns null coordinates into 0, so an outlet without a position is tested at
                ' latitude 0, longitude 0.
                If IsPointInPolygon(pp.Points, New PointLatLng(NZ(dt_OUTL.Rows(i)("LATY_NUM"), 0), NZ(dt_OUTL.Rows(i)("LONX_NUM"), 0))) Then
                    ' its in
                    If cont > 0 Then
                        sq &= ", (" & dt_OUTL.Rows(i)("OUTL_ID") & "," & AREA_ID & ")"
                    Else
                        sq &= " (" & dt_OUTL.Rows(i)("OUTL_ID") & "," & AREA_ID & ")"
                    End If
                    cont += 1
                End If
            Next

            ' When nothing falls inside, no insert is sent, because the VALUES list would be
            ' empty.
            If cont = 0 Then
            Else
                BD.QueryInsert(sq)
                With TS_LATLON_TXT
                    .Visible = True
                    .Text = "Area " & AREA_ID & " Was loaded ---"
                End With
            End If
        Next

        ' Traffic points are linked only while the traffic checkbox is ticked. The same delete,
        ' test and insert steps run against FLUJOS and AREAS_FLUJOS.
        If CkBx_Traffic_Show.Checked = True Then
            Dim dtF As DataTable = BD.QueryView("select ID,LatiY,longX from FLUJOS")

            For Each pp As GMap.NET.WindowsForms.GMapPolygon In polygons.Polygons


                Dim AREA_ID As Integer = pp.Tag

                BD.QueryDelete("Delete From AREAS_FLUJOS where Area_ID=" & AREA_ID)

                Dim sq As String = "replace INTO AREAS_FLUJOS(FLUJO_ID, AREA_ID) VALUES "
                Dim cont As Integer = 0

                For i As Integer = 0 To dtF.Rows.Count - 1

                    ' FLUJOS stores latitude in LatiY and longitude in longX, and NZ defaults both
                    ' to 0 as for outlets.
                    If IsPointInPolygon(pp.Points, New PointLatLng(NZ(dtF.Rows(i)("LatiY"), 0), NZ(dtF.Rows(i)("longX"), 0))) Then
                        ' its in
                        If cont > 0 Then
                            sq &= ", (" & dtF.Rows(i)("ID") & "," & AREA_ID & ")"
                        Else
                            sq &= " (" & dtF.Rows(i)("ID") & "," & AREA_ID & ")"
                        End If
                        cont += 1
                    End If
                Next

                If cont = 0 Then
                Else
                    BD.QueryInsert(sq)
                    With TS_LATLON_TXT
                        .Visible = True
                        .Text = "Area " & AREA_ID & " Was loaded ---"
                    End With
                End If
            Next
        End If

        ' The message appears once, after every polygon and, if selected, the traffic points are
        ' processed.
        MsgBox("Finished")

    End Sub

    Private Sub Load_Polygon_Click(sender As Object, e As EventArgs)

        Dim frm_load As New frmLoadPolygonos
        With frm_load
            .INI(DORVANEXMap, Me)
            .Show(Me)
        End With

    End Sub

    Private Sub Load_Tree_Polys_Click(sender As Object, e As EventArgs)

        Dim frm_load As New FRM_AREAS_POLYGONS_NEW
        With frm_load
            ' The tree polygon form also gets photoList, which frmLoadPolygonos is not given.
            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With

    End Sub

    Private Sub NewTreeToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Dim frm_load As New FRM_AREAS_POLYGONS_NEW
        With frm_load
            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With


    End Sub

    Private Sub PreviousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviousToolStripMenuItem1.Click

        ' Prev_Center must already hold a position. This handler only restores it and does not set
        ' it.
        DORVANEXMap.Position = Prev_Center

    End Sub

    Private Sub TotalMarketToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TotalMarketToolStripMenuItem1.Click
        ' Clearing first leaves the objects overlay with just the four corner markers, so the zoom
        ' frames only them.
        objects.Markers.Clear()

        Dim marker As GMapMarker

        ' The four markers mark the corners of the market bounding box: max/max, min/min, max lat
        ' with min lon, and min lat with max lon. Each one loads its image from Logos_Dir.
        marker = New GMapMarkerImage(New PointLatLng(limit_max_lat, limit_max_lon), TryCast(System.Drawing.Image.FromFile(Logos_Dir & "lightblue.png"), Bitmap), False)

        objects.Markers.Add(marker)

        marker = New GMapMarkerImage(New PointLatLng(limit_min_lat, limit_min_lon), TryCast(System.Drawing.Image.FromFile(Logos_Dir & "lightblue.png"), Bitmap), False)

        objects.Markers.Add(marker)

        marker = New GMapMarkerImage(New PointLatLng(limit_max_lat, limit_min_lon), TryCast(System.Drawing.Image.FromFile(Logos_Dir & "lightblue.png"), Bitmap), False)

        objects.Markers.Add(marker)

        marker = New GMapMarkerImage(New PointLatLng(limit_min_lat, limit_max_lon), TryCast(System.Drawing.Image.FromFile(Logos_Dir & "lightblue.png"), Bitmap), False)

        objects.Markers.Add(marker)

        ' ZoomAndCenterMarkers fits the view to the markers of the overlay whose id is "objects".
        DORVANEXMap.ZoomAndCenterMarkers("objects")

    End Sub

    Private Sub TSRB_GETPOI_CheckStateChanged(sender As Object, e As EventArgs) Handles TSB_GETPOI.CheckedChanged

        ' isDisplay_POI follows the button state, so unchecking it also turns POI mode off.
        isDisplay_POI = TSB_GETPOI.Checked

        If TSB_GETPOI.Checked = True Then
            ' Turning POI mode on unchecks the new-outlet, location-info and distance tools, so
            ' only one map click mode is active at a time.
            TSB_NewOutlet.Checked = False
            TSB_LOCATION_INFO.Checked = False
            TSB_DISTANCE.Checked = False
        End If

    End Sub

    Private Sub ToolStripButtonClearPOI_Click(sender As Object, e As EventArgs) Handles ToolStripButtonClearPOI.Click
        ' Only POI markers are removed. Outlet, area and other overlays are left as they are.
        objectsPoi.Markers.Clear()
    End Sub

End Class
