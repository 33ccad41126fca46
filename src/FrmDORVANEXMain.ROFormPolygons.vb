' Handles map actions for the main form: marking an outlet for relocation, picking which outlet
' form to open, rebuilding the area assignment tables from the drawn polygons, and moving the map
' view. Most handlers work from shared form state. Outlet_Clicked and OUTL_POS identify the outlet
' last clicked on the map, and the polygons, objects and objectsPoi overlays hold what the user
' sees. The area refresh reads outlet coordinates from dt_OUTL and polygon IDs from each polygon's
' Tag, so both must already be loaded before it runs.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Device.Location
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Math

Imports GMap.NET.WindowsForms.ToolTips
Imports System.Data
Imports MySql.Data.MySqlClient
Imports GeoCoding
Imports System.Reflection
Imports ZALLALIA.MYBCG.NET
Imports Syncfusion.Windows.Forms.PdfViewer
Imports GlobalVariables
Imports Http_functions
Partial Public Class FrmDORVANEXMain
	Inherits Syncfusion.Windows.Forms.Tools.RibbonForm


    ''' <summary>
    ''' Only arms a relocation: it sets isMoveOutl and records the outlet name and its marker, and
    ''' moves nothing on the map itself.
    ''' </summary>
    Private Sub RelocateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RelocateToolStripMenuItem.Click
        TS_LBL_STATUS.Text = "Relocating " & Outlet_Clicked
        TS_LBL_STATUS.Visible = True
        ' DoEvents lets the status label repaint before the handler continues.
        Application.DoEvents()

        isMoveOutl = True
        Outlet_ToMove = Outlet_Clicked
		' OUTL_POS must be a valid index into Outlet_Overlay.Markers, otherwise this line throws.
		currentOutlet = Outlet_Overlay.Markers(OUTL_POS)
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: Model first, then _AppID, and for LAGAS Version1 &gt;= 11 wins
    ''' over version_RO_FORM. For example, LAGAS in the Analyzer app with Version1 = 12 and
    ''' version_RO_FORM = 0 opens frmGasLatNew2analyzer, not frmLAGAS_2Tabs. Any other Model opens
    ''' nothing.
    ''' </summary>
    Private Sub Open_RO_FORM()

        If Model = "LAGAS" Then

            If _AppID = Utilities.AppID.Analyzer Then

                If Version1 >= 11 Then
                    frmOpenForm = New frmGasLatNew2analyzer
                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)

					' Show(Me) makes the main form the owner; some branches below call Show() with
					' no owner.
					frmOpenForm.Show(Me)

				ElseIf version_RO_FORM = 1 Then 'if version_RO_FORM = 1 then   i want to open propper RO for each country

					If Market_Name.ToUpper = "DORTAVEX" Then 'New GAS LAt long RO

						frmOpenForm = New frmGASluanda_Survey
						frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)

						frmOpenForm.Show()

					Else 'For all others Gas MArkets
						frmOpenForm = New frmLA_GAS_SURVEY
						frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)

						frmOpenForm.Show(Me)

					End If
				ElseIf version_RO_FORM = 0 Then   'if version_RO_FORM = 0 then   open old generic RO
                    frmOpenForm = New frmLAGAS_2Tabs
                    frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
					frmOpenForm.Show(Me)

                Else

					' Reached when version_RO_FORM is neither 0 nor 1, for example 2; iniID here
					' is passed only the outlet, not the map.
					If Market_Name.ToUpper = "DORTAVEX" Then 'DORTAVEX USE NEW GAS SURVEY
						frmOpenForm = New frmGASluanda_Survey
						frmOpenForm.iniID(Outlet_Clicked)
						frmOpenForm.Show(Me)
					Else 'OTHER MARKETS WILL USE ONEPAGER
						' Kept in a local variable, so frmOpenForm keeps whatever form it held
						' before.
						Dim frmOnePAGERS As New frmOnePAGER

						frmOnePAGERS.iniID(Outlet_Clicked)
						frmOnePAGERS.Show()
					End If

				End If

            ElseIf _AppID = Utilities.AppID.Planner Then
                If Version1 >= 11 Then
                    frmOpenForm = New frmGasLatNew2planner
                    ' set_is_a_Tactic runs only when Active_TACTIC_ID is positive, and always
                    ' before iniID.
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

			If _AppID = Utilities.AppID.Planner Then
				Dim frmOnePAGERS As New frmRO_JP_Planner
				If Active_TACTIC_ID > 0 Then frmOnePAGERS.set_is_a_Tactic(Active_TACTIC_ID)
				frmOnePAGERS.iniID(Outlet_Clicked)
				frmOnePAGERS.Show()
			Else
				' When version_RO_FORM is 1 this branch opens no form.
				If version_RO_FORM = 1 Then 'if version_RO_FORM = 1 then   THEY have new JP_SURVEY FOR that particular market

				ElseIf version_RO_FORM = 0 Then   'IF JP_Analyzer
					frmOpenForm = New frmJP_Analyzer
					frmOpenForm.iniID(Outlet_Clicked, DORVANEXMap)
					frmOpenForm.Show(Me)

				Else 'If nothing else then use NEW SURVEY
					Dim frmOnePAGERS As New frmJP_Survey
					frmOnePAGERS.iniID(Outlet_Clicked, DORVANEXMap)
					frmOnePAGERS.Show(Me)
				End If

			End If
		End If

    End Sub

	''' <summary>
	''' Rebuilds area membership from scratch. For each polygon it sends a DELETE for its Area_ID,
	''' then one multi-row statement covering every outlet that lies inside it. Each polygon's Tag
	''' must convert to an Integer area ID, or CType throws.
	''' </summary>
	Private Sub tsbRefreshPutlinPoly_Click(sender As Object, e As EventArgs) Handles tsbRefreshPutlinPoly.Click
		Dim strSql As String
		For Each r As GMapPolygon In polygons.Polygons
			Dim IDPoly As Integer = CType(r.Tag, Integer)
			BD.QueryDelete("Delete From AREAS_OUTL where Area_ID=" & IDPoly)


			' The first tuple is written without a comma and later ones with one. For example,
			' outlets 5 and 9 inside area 3 give "... VALUES  (5,3), (9,3)".
			strSql = "replace INTO AREAS_OUTL(OUTL_ID, AREA_ID) VALUES "
			Dim COuntIns As Integer = 0

			For c As Integer = 0 To (dt_OUTL.Rows.Count - 1)
				' Outlets with no stored coordinates are tested at whatever default the second
				' argument supplies, here 0.
				If IsPointInPolygon(r.Points, New PointLatLng(Class1.NZ(dt_OUTL.Rows(c).Item("LATY_NUM"), 0), Class1.NZ(dt_OUTL.Rows(c).Item("LONX_NUM"), 0))) Then
					If COuntIns > 0 Then
						strSql &= ", (" & dt_OUTL.Rows(c).Item("OUTL_ID") & "," & IDPoly & ")"
					Else
						strSql &= " (" & dt_OUTL.Rows(c).Item("OUTL_ID") & "," & IDPoly & ")"
					End If

					COuntIns += 1
				End If

			Next c

			' The insert is skipped when no point falls inside, so a tuple-less statement is never
			' sent. The DELETE has already run, so that area is left with no rows.
			If COuntIns > 0 Then
				BD.QueryInsert(strSql)
				With TS_LATLON_TXT
					.Visible = True
					.Text = "Area " & IDPoly & " Was loaded ---"
				End With

			End If

		Next
		' Flow assignments are rebuilt only when the traffic layer checkbox is ticked; otherwise
		' AREAS_FLUJOS is left untouched.
		If CkBx_Traffic_Show.Checked Then 'Do only if Traffic LAyer is on

			' Flow coordinates are read once and reused for every polygon.
			Dim dt_Flujos As DataTable = BD.QueryView("select ID,LatiY,longX from FLUJOS")
			For Each r In polygons.Polygons
				Dim IDPoly As Integer = CType(r.Tag, Integer)
				BD.QueryDelete("Delete From AREAS_FLUJOS where Area_ID=" & IDPoly)


				strSql = "replace INTO AREAS_FLUJOS(FLUJO_ID, AREA_ID) VALUES "
				Dim COuntIns As Integer = 0

				For c As Integer = 0 To (dt_Flujos.Rows.Count - 1)
					If IsPointInPolygon(r.Points, New PointLatLng(Class1.NZ(dt_Flujos.Rows(c).Item("LatiY"), 0), Class1.NZ(dt_Flujos.Rows(c).Item("longX"), 0))) Then
						If COuntIns > 0 Then
							strSql &= ", (" & dt_Flujos.Rows(c).Item("ID") & "," & IDPoly & ")"
						Else
							strSql &= " (" & dt_Flujos.Rows(c).Item("ID") & "," & IDPoly & ")"
						End If

						COuntIns += 1
					End If

				Next c

				If COuntIns > 0 Then
					BD.QueryInsert(strSql)
					With TS_LATLON_TXT
						.Visible = True
						.Text = "Area " & IDPoly & " Was loaded ---"
					End With

				End If

			Next

		End If
		MsgBox("Finished")

	End Sub


	''' <summary>
	''' Passes the map and this form to the loader so it can work on both.
	''' </summary>
	Private Sub Load_Polygon_Click(sender As Object, e As EventArgs)
        With New frmLoadPolygonos
            .INI(DORVANEXMap, Me)
            .Show(Me)
        End With

    End Sub

    Private Sub Load_Tree_Polys_Click(sender As Object, e As EventArgs)
        With New FRM_AREAS_POLYGONS_NEW

            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With
    End Sub

    ''' <summary>
    ''' Does the same thing as Load_Tree_Polys_Click.
    ''' </summary>
    Private Sub NewTreeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        With New FRM_AREAS_POLYGONS_NEW

            .INI(DORVANEXMap, Me, photoList)
            .Show(Me)
        End With
    End Sub


	Private Sub PreviousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviousToolStripMenuItem1.Click
		DORVANEXMap.Position = Prev_Center
	End Sub

	''' <summary>
	''' Clears the objects overlay and places four markers at the corners of the market limit box.
	''' ZoomAndCenterMarkers then fits the view to the whole market extent. Each image is loaded
	''' from Logos_Dir, so a missing file throws.
	''' </summary>
	Private Sub TotalMarketToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TotalMarketToolStripMenuItem1.Click

		objects.Markers.Clear()
		Dim gmm1 As New GMapMarkerImage(New PointLatLng(limit_max_lat, limit_max_lon), System.Drawing.Image.FromFile(Logos_Dir & "lightblue.png"), False)
		objects.Markers.Add(gmm1)
		gmm1 = New GMapMarkerImage(New PointLatLng(limit_min_lat, limit_min_lon), System.Drawing.Image.FromFile(Logos_Dir & "lightblue.png"), False)
		objects.Markers.Add(gmm1)
		gmm1 = New GMapMarkerImage(New PointLatLng(limit_max_lat, limit_min_lon), System.Drawing.Image.FromFile(Logos_Dir & "lightblue.png"), False)
		objects.Markers.Add(gmm1)
		gmm1 = New GMapMarkerImage(New PointLatLng(limit_min_lat, limit_max_lon), System.Drawing.Image.FromFile(Logos_Dir & "lightblue.png"), False)
		objects.Markers.Add(gmm1)
		DORVANEXMap.ZoomAndCenterMarkers("objects")
	End Sub

	''' <summary>
	''' Turning POI mode on unchecks the other map tools so only one is active at a time. Turning it
	''' off changes no other button.
	''' </summary>
	Private Sub TSRB_GETPOI_CheckStateChanged(sender As Object, e As EventArgs) Handles TSB_GETPOI.CheckedChanged
		isDisplay_POI = TSB_GETPOI.Checked

		If TSB_GETPOI.Checked Then
			TSB_NewOutlet.Checked = False
			TSB_LOCATION_INFO.Checked = False
			TSB_DISTANCE.Checked = False
		End If
	End Sub

	''' <summary>
	''' Removes only the POI markers; other overlays are kept.
	''' </summary>
	Private Sub ToolStripButtonClearPOI_Click(sender As Object, e As EventArgs) Handles ToolStripButtonClearPOI.Click
		objectsPoi.Markers.Clear()

	End Sub
End Class
