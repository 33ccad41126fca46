' Lets the user pick saved map areas from the AREAS table and then draw one on the map, open it
' for vertex editing, delete it, or recompute which outlets fall inside it. Four radio buttons
' choose the list. Outlet-linked areas and free areas go into a combo box, while areas with
' SUBMARKET 1 or 2 go into a checked list, and changeForm resizes the window to match. INI must be
' called first with the map control and main form, because editing works through them. Results
' leave the form through shared state: AREA_ID, Edit_Polygon, Draw_Poly_Flag and the polygons and
' objects overlays.
Option Explicit On
Imports System.Data.Odbc
Imports Syncfusion.GridExcelConverter
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Grouping
Imports Syncfusion.Data.Extensions
Imports Syncfusion.Drawing
Imports Syncfusion.Data
Imports Syncfusion.Windows.Forms
Imports Syncfusion.WinForms.Input.Enums
Imports Syncfusion.WinForms.Input
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.ComponentModel
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders
Imports System.Windows.Forms.VisualStyles
Imports System.Windows
Imports GMap.NET.WindowsForms.ToolTips


Public Class frmLoadPolygonos

    ''' <summary>
    ''' Holds the AREA_Id for each CheckedListBox1 item at the same index. ReDim sizes it to Count +
    ''' 1, so the last slot stays empty.
    ''' </summary>
    Dim list(0) As String
    Private _myBCGmap As GMapControl                'GMAP OBJECT RECEIVED
    Private _mymainForm As DORVANEX_MAINFORM_2020        'GMAP OBJECT mainfrom

    ''' <summary>
    ''' Starts True and is cleared in Load. Until then, radio changes only fill the combo and never
    ''' resize the form.
    ''' </summary>
    Private loadingForm As Boolean = True
    ''' <summary>
    ''' Layout state for changeForm: -1 means the compact combo layout and 0 means the enlarged
    ''' checked-list layout.
    ''' </summary>
    Dim baseform As Integer = -1
    ''' <summary>
    ''' Filled by but_Load with an OR chain of AREAS_COORDINATES.Area_ID conditions for the checked
    ''' submarket areas.
    ''' </summary>
    Dim Selected_Areas As String = ""


    'Main procedure to initialize object data
    Public Sub INI(mymap As GMapControl, winny As Form)
        ' Both references must be set before but_Edit_Click runs, since it redraws through the map
        ' and shows the main form's save button.
        _myBCGmap = mymap
        _mymainForm = winny
    End Sub
    Private Sub frmLoadPolygonos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadingForm = False
        'Set Skin&Format
        DORVANEX_background(Me, Logos_Dir & "DORVANEX1.bmp")
        ' Planner pre-checks both report boxes, and Analyzer hides them. Any other application ID
        ' leaves them as designed.
        If Utilities._AppID = Utilities.AppID.Planner Then
            chbReport4.Checked = True
            chbReport3.Checked = True
        ElseIf Utilities._AppID = Utilities.AppID.Analyzer Then

            chbReport4.Visible = False
            chbReport3.Visible = False
        End If
    End Sub

    Private Sub but_Close_Click(sender As Object, e As EventArgs) Handles but_Close.Click

        ' Clears the shared area selection and edit mode so closing without an action leaves no
        ' area pending.
        AREA_ID = 0
        Edit_Polygon = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the first two columns of tb, ID then display text, into a new two-column string table
    ''' and binds it to the combo. With FirstEmpty, a placeholder row with ID 0 comes first. The
    ''' Edit and Update handlers treat a value of 0 or less as "nothing selected". If copying or
    ''' binding throws, a message is shown and the combo keeps its old data source.
    ''' </summary>
    Public Sub FillComboBox(ByVal Combo As System.Windows.Forms.ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")

        Dim tb1 As New DataTable()
        Dim col As DataColumn

        col = New DataColumn()
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "ID"
        tb1.Columns.Add(col)

        col = New DataColumn()
        col.DataType = System.Type.GetType("System.String")
        col.ColumnName = "Display"
        tb1.Columns.Add(col)

        Dim Row As DataRow
        If FirstEmpty Then
            Row = tb1.NewRow()
            Row(0) = 0
            If Text = "" Then
                Row(1) = ""
            Else
                Row(1) = Text
            End If
            tb1.Rows.Add(Row)
            Row = Nothing
        End If

        Dim t As Integer
        t = 0
        Try
            While t < tb.Rows.Count
                Row = tb1.NewRow()
                Row(0) = tb.Rows(t)(0)
                Row(1) = tb.Rows(t)(1)
                tb1.Rows.Add(Row)
                Row = Nothing
                t = t + 1
            End While
            Combo.DataSource = tb1
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"

        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
            Return
        End Try

    End Sub
    ''' <summary>
    ''' Handles all four radios, so it runs for the button losing its check and again for the one
    ''' gaining it. Both runs see the same checked state and repeat the same work, and changeForm's
    ''' baseform guard stops the resize from being applied twice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged
        Dim SUBMKT, DEMO As DataTable
        If loadingForm Then
            FillComboBox(cboAreas, QueryView("Select AREA_Id, Area_NAME  from AREAS where OUTL_ID <> 0   order by OUTL_ID "), True)
            Exit Sub
        End If
        If RadioButton1.Checked Then
            changeForm(False)
            FillComboBox(cboAreas, QueryView("Select AREA_Id, Area_NAME  from AREAS where OUTL_ID <> 0  order by OUTL_ID "), True)
        ElseIf RadioButton2.Checked Then
            changeForm(False)
            FillComboBox(cboAreas, QueryView("Select AREA_Id, Area_NAME from AREAS where OUTL_ID = 0 and SUBMARKET < 1  order by Area_NAME"), True)
        ElseIf RadioButton3.Checked Then
            changeForm(True)
            SUBMKT = QueryView("select AREA_Id, Area_NAME from AREAS where SUBMARKET =1")
            ' Rebuilds the index-to-ID map in step with the list items, so CheckedIndices in
            ' but_Load can look up IDs directly.
            ReDim list(SUBMKT.Rows.Count)
            CheckedListBox1.Items.Clear()
            For x = 0 To SUBMKT.Rows.Count - 1
                CheckedListBox1.Items.Add(SUBMKT.Rows(x)("Area_Name"))
                list(x) = SUBMKT.Rows(x)("AREA_Id")
            Next
        ElseIf RadioButton4.Checked Then
            changeForm(True)
            DEMO = QueryView("select AREA_Id, Area_NAME from AREAS where SUBMARKET =2")
            ReDim list(DEMO.Rows.Count)
            CheckedListBox1.Items.Clear()
            For x = 0 To DEMO.Rows.Count - 1
                CheckedListBox1.Items.Add(DEMO.Rows(x)("Area_Name"))
                list(x) = DEMO.Rows(x)("AREA_Id")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moves the layout only when it actually changes. From baseform -1, a True call adds 300
    ''' pixels to the height, moves the four buttons down 300, and sets baseform to 0; a second True
    ''' call then does nothing. A False call at 0 reverses this and returns to -1, and a False call
    ''' at -1 does nothing.
    ''' </summary>
    Sub changeForm(visible As Boolean)

        If visible And baseform <> 0 Then
            Me.Height = Me.Height + 300
            Me.but_Delete.Location = New System.Drawing.Point(Me.but_Delete.Location.X, Me.but_Delete.Location.Y + 300)
            Me.but_Edit.Location = New System.Drawing.Point(Me.but_Edit.Location.X, Me.but_Edit.Location.Y + 300)
            Me.but_Load.Location = New System.Drawing.Point(Me.but_Load.Location.X, Me.but_Load.Location.Y + 300)
            Me.but_Close.Location = New System.Drawing.Point(Me.but_Close.Location.X, Me.but_Close.Location.Y + 300)
            baseform += 1
            cboAreas.Visible = False
            CheckedListBox1.Visible = True
            but_Edit.Visible = False
            but_Delete.Visible = False
        ElseIf visible = False And baseform = 0 Then
            cboAreas.Visible = True
            CheckedListBox1.Visible = False
            but_Edit.Visible = True
            but_Delete.Visible = True
            Me.Height = Me.Height - 300
            Me.but_Delete.Location = New System.Drawing.Point(Me.but_Delete.Location.X, Me.but_Delete.Location.Y - 300)
            Me.but_Edit.Location = New System.Drawing.Point(Me.but_Edit.Location.X, Me.but_Edit.Location.Y - 300)
            Me.but_Load.Location = New System.Drawing.Point(Me.but_Load.Location.X, Me.but_Load.Location.Y - 300)
            Me.but_Close.Location = New System.Drawing.Point(Me.but_Close.Location.X, Me.but_Close.Location.Y - 300)
            baseform -= 1
        End If

    End Sub


    ''' <summary>
    ''' Works in two modes. With a submarket radio checked, it only builds Selected_Areas from the
    ''' checked items. Otherwise it draws the combo's area as a filled polygon with a name marker
    ''' and collects outlets inside it.
    ''' </summary>
    Private Sub but_Load_Click(sender As Object, e As EventArgs) Handles but_Load.Click
        Dim Area_Color As String
        Dim Area_name As String
        Dim Polyg As GMapPolygon
        Dim Marker_AreaName As GMarkerGoogle
        Dim _myOutlList As List(Of PointLatLng)
        Dim MyAreas As DataTable
        Dim SELECT_OUTL As String
        Dim southwestLNG As Double
        Dim southwestLAT As Double
        Dim northeastLNG As Double
        Dim northeastLAT As Double
        Dim Transp As Integer
        Dim DELETE_Area As DataTable

        Dim dt As DataTable
        Dim dtv As DataTable
        Dim Lat, Lon As Single
        AREA_ID = 0
        Selected_Areas = ""

        If RadioButton3.Checked Or RadioButton4.Checked Then
            'Case SubMarkets selected --> combine the areas in a larger polygon
            For Each itemChecked As Object In CheckedListBox1.CheckedIndices
                ' For checked IDs 5 and 7 this gives " AREAS_COORDINATES.Area_ID= 5 or
                ' AREAS_COORDINATES.Area_ID= 7 or". The next step cuts the last two characters,
                ' leaving "... 7 " with no trailing "or".
                Selected_Areas = Selected_Areas & " AREAS_COORDINATES.Area_ID= " & list(itemChecked).ToString & " or"
            Next
            If Selected_Areas.Length > 0 Then
                Selected_Areas = Selected_Areas.Substring(0, Selected_Areas.Length - 2)
            End If

        Else

            AREA_ID = cboAreas.SelectedValue
            Edit_Polygon = False
            'Get Area Points Coordinate from AREAS_COORDINATES Table
            Lat = 0.0
            Lon = 0.0
            ' Vertices come back in SeqNum order, which defines the polygon outline. An area with
            ' no vertices exits here and leaves the form open.
            MyAreas = QueryView("select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID & " order by AREAS.AREA_ID, SeqNum")
            If MyAreas.Rows.Count = 0 Then Exit Sub

            'Get Area properties from Areas table
            DELETE_Area = QueryView("select AREA_ID,Color,Transparencia, Area_NAME from AREAS where Area_ID=" & AREA_ID & " order by AREAS.AREA_ID")

            _myOutlList = New List(Of PointLatLng)
            For c = 0 To MyAreas.Rows.Count - 1
                _myOutlList.Add(New PointLatLng(Double.Parse(MyAreas.Rows(c)("lat").ToString), Double.Parse(MyAreas.Rows(c)("lon").ToString)))
                ' Sums the raw vertex coordinates so they can be averaged later for the marker
                ' position. The averaging is done in Single precision.
                Lat = Lat + MyAreas.Rows(c)("lat")
                Lon = Lon + MyAreas.Rows(c)("lon")
            Next
            ' The bounding box narrows the outlet query in SQL. The exact point-in-polygon test
            ' then runs only on the rows that pass.
            southwestLNG = _myOutlList.Min(Function(p) p.Lng)
            northeastLNG = _myOutlList.Max(Function(p) p.Lng)
            southwestLAT = _myOutlList.Min(Function(p) p.Lat)
            northeastLAT = _myOutlList.Max(Function(p) p.Lat)

            SELECT_OUTL = ""
            ' Analyzer reads plain outlets from OUTL. Planner merges OUTL with the active tactic's
            ' OUTL_TAC rows, with tactic rows replacing matching outlets, and joins that to
            ' VVSR_TAC.
            If _AppID = Utilities.AppID.Analyzer Then 'Select from OUTL Table 

                SELECT_OUTL = "Select OUTL_ID, OUTL_NAME, P1_VOL, P2_VOL , LONX_NUM, LATY_NUM From OUTL Where " &
                        "LATY_NUM <= " & northeastLAT.ToString(System.Globalization.CultureInfo.InvariantCulture) & "and  LATY_NUM >= " & southwestLAT.ToString(System.Globalization.CultureInfo.InvariantCulture) & " And  LONX_NUM <= " & northeastLNG.ToString(System.Globalization.CultureInfo.InvariantCulture) & "and  LONX_NUM >= " & southwestLNG.ToString(System.Globalization.CultureInfo.InvariantCulture)

            ElseIf _AppID = Utilities.AppID.Planner Then  'Select from VVSR_TAC left Join Outl_Tac Tables ----> Including DORVANEX Tactics

                SELECT_OUTL = "SELECT  VVSR_TAC.OUTL_ID as `DORVANEX ID`, Client_ID  as 'Client ID', " &
                        " VVSR_TAC.OUTL_NAME AS Name, CALC_AFT_CIERRE  , DIFF, Tab1.LONX_NUM, Tab1.LATY_NUM " &
                        " FROM VVSR_TAC inner join ((Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name, type_of_operation, 0 as tac_id , LONX_NUM, LATY_NUM " &
                        " from OUTL" &
                        " where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID=" & Active_TACTIC_ID & ") " &
                        " UNION " &
                        " Select outl_id, CLIENT_ID, Client_ANS, p1_br_name,outl_name, type_of_operation, TACTIC_ID , LONX_NUM, LATY_NUM " &
                        " From OUTL_TAC" &
                        " Where TACTIC_ID= " & Active_TACTIC_ID & "  and OUTL_TAC.TYPE_OF_OPERATION<5  )) As Tab1 " &
                        " On VVSR_TAC.OUTL_ID=Tab1.OUTL_ID " &
                        " WHERE (VVSR_TAC.Ref_Prod=1 or Ref_Prod=2)  and (VVSR_TAC.TYPE_OF_OPERATION<5) And (TACTIC_ID= " & Active_TACTIC_ID & ")" &
                        " And  VVSR_TAC.LATY_NUM <= " & northeastLAT.ToString(System.Globalization.CultureInfo.InvariantCulture) & "and  VVSR_TAC.LATY_NUM >= " & southwestLAT.ToString(System.Globalization.CultureInfo.InvariantCulture) & " And  VVSR_TAC.LONX_NUM <= " & northeastLNG.ToString(System.Globalization.CultureInfo.InvariantCulture) & "and  VVSR_TAC.LONX_NUM >= " & southwestLNG.ToString(System.Globalization.CultureInfo.InvariantCulture) &
                        " Group by VVSR_TAC.OUTL_ID " &
                        " Order by ABS(DIFF) DESC, VVSR_TAC.OUTL_ID desc;"
            End If


            dtv = QueryView(SELECT_OUTL)

            dt = dtv.Clone
            ' Repeats the first vertex to close the ring. This runs after the bounding box is
            ' computed and before the polygon test, and the closed list is also the one handed to
            ' GMapPolygon.
            _myOutlList.Add(New PointLatLng(Double.Parse(MyAreas.Rows(0)("lat").ToString), Double.Parse(MyAreas.Rows(0)("lon").ToString)))


            For c = 0 To dtv.Rows.Count - 1
                ' Outlets with null coordinates are tested as (0, 0). Rows inside the polygon are
                ' copied into dt, which shares dtv's schema through Clone.
                If IsPointInPolygon(_myOutlList, New PointLatLng(NZ(dtv.Rows(c)("LATY_NUM"), 0), NZ(dtv.Rows(c)("LONX_NUM"), 0))) Then
                    dt.ImportRow(dtv.Rows(c))
                End If
            Next

            'set polygon properties
            Polyg = New GMapPolygon(_myOutlList, "polygon")
            Area_Color = NZ(DELETE_Area.Rows(0)("color"), "")
            Area_name = NZ(DELETE_Area.Rows(0)("Area_NAME"), "")
            Try
                Area_Color = NZ(Area_Color, "").trim
                ' An empty colour falls back to a light default. Removing and re-adding "#" lets
                ' stored values with or without the prefix parse the same way.
                If Area_Color = "" Then Area_Color = "#FBF2EF"
                ' Transparencia is the alpha channel and defaults to 50. A value outside 0–255, or
                ' a colour string that cannot be parsed, throws, and the catch below fills with
                ' semi-transparent red instead.
                Transp = NZ(DELETE_Area.Rows(0)("Transparencia"), 50)
                Polyg.Fill = New SolidBrush(Color.FromArgb(Transp, ColorTranslator.FromHtml("#" & Area_Color.Replace("#", ""))))
            Catch ex As Exception
                Polyg.Fill = New SolidBrush(Color.FromArgb(40, Color.Red))
            End Try
            Polyg.Name = Area_name


            Polyg.Stroke = New Pen(Color.Black, 5)
            ' The tag carries the area ID so clicks on the polygon can be traced back to its AREAS
            ' row.
            Polyg.Tag = AREA_ID
            Polyg.IsHitTestVisible = True
            polygons.Polygons.Add(Polyg)

            'PARA AGREGAR EL NOMBRE DEL AREA EN EL MAPA
            'primero obtener el centro del área - asignarle el nombre (Tooltip text)
            Lat = Lat / MyAreas.Rows.Count
            Lon = Lon / MyAreas.Rows.Count

            ' HERE I CREATE A MARKER
            Marker_AreaName = New GMarkerGoogle(New PointLatLng(Lat, Lon), GMarkerGoogleType.red_big_stop)

            With Marker_AreaName
                .ToolTipText = Area_name
                .ToolTipMode = MarkerTooltipMode.Always
            End With
            objects.Markers.Add(Marker_AreaName)

        End If

        Me.Close()

    End Sub


    ''' <summary>
    ''' In free-area mode an area is deletable only when its AREAS row has Deletable = 1.
    ''' Outlet-linked areas skip this check.
    ''' </summary>
    Private Sub but_Delete_Click(sender As Object, e As EventArgs) Handles but_Delete.Click
        Dim button As DialogResult

        If RadioButton2.Checked Then
            If QueryView("select count(*) from AREAS  where AREA_ID=" & cboAreas.SelectedValue & " and Deletable=1").Rows(0)(0) = 0 Then
                MsgBox("you can't delete this area")
                Exit Sub
            End If
        End If
        button = System.Windows.Forms.MessageBox.Show("You want to delete this area?",
        "Delete", System.Windows.Forms.MessageBoxButtons.YesNoCancel,
        System.Windows.Forms.MessageBoxIcon.Question)
        ' Only Yes deletes, and No and Cancel both fall through to the refresh. Child rows in
        ' AREAS_OUTL and AREAS_COORDINATES are removed before the AREAS row they point to.
        If button = System.Windows.Forms.DialogResult.Yes Then
            QueryDelete("Delete from AREAS_OUTL where Area_ID=" & cboAreas.SelectedValue)
            QueryDelete("Delete from AREAS_COORDINATES where Area_ID=" & cboAreas.SelectedValue)
            QueryDelete("Delete from AREAS where AREA_Id=" & cboAreas.SelectedValue)
            MsgBox("Deleted")
        End If

        ' Reloads the combo whether or not anything was deleted. Any mode other than outlet-linked
        ' reloads the free-area list.
        If RadioButton1.Checked Then
            FillComboBox(cboAreas, QueryView("Select AREA_Id, Area_NAME  from AREAS where OUTL_ID <> 0   order by OUTL_ID "), True)
        Else
            FillComboBox(cboAreas, QueryView("Select AREA_Id, Area_NAME from AREAS where OUTL_ID = 0 and SUBMARKET < 1  order by OUTL_ID"), True)
        End If

    End Sub

    Private Sub but_Edit_Click(sender As Object, e As EventArgs) Handles but_Edit.Click
        'select from AREA_COORDINATES  where Area_ID
        'Select from Areas where AREA_Id
        Dim MyAreas As DataTable
        Dim DELETE_Area As DataTable

        ' The 0 placeholder row from FillComboBox, or no selection, stops editing here.
        If cboAreas.SelectedValue <= 0 Then
            Exit Sub
        End If
        AREA_ID = cboAreas.SelectedValue
        ' Both shared flags are set before the vertices are added, putting the map into
        ' polygon-editing mode for this AREA_ID.
        Edit_Polygon = True ' Case area editing
        Draw_Poly_Flag = True 'Case add poligon
        MyAreas = QueryView("select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID & " order by AREAS.AREA_ID, SeqNum")
        DELETE_Area = QueryView("select AREA_ID,Color,Area_NAME from AREAS where Area_ID=" & AREA_ID & " order by AREAS.AREA_ID")

        For c = 0 To MyAreas.Rows.Count - 1
            ' Feeds the stored vertices in SeqNum order into the shared drawing routine.
            ' RegeneratePolygon then rebuilds the editable shape on the map.
            AddPoint_for_Polygon(New PointLatLng(MyAreas.Rows(c)("lat"), MyAreas.Rows(c)("lon")))
        Next
        RegeneratePolygon(_myBCGmap)
        ' The main form's save button is how the edited vertices get written back. This form
        ' closes right after.
        _mymainForm.But_Save_Poly.Visible = True
        _myBCGmap.ZoomAndCenterMarkers("polygons")
        Me.Close()

    End Sub

    ''' <summary>
    ''' Checks every item in the submarket list.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1 Step 1
            CheckedListBox1.SetItemChecked(i, True)
        Next i
    End Sub

    ''' <summary>
    ''' Clears every check in the submarket list.
    ''' </summary>
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)
        Next i
    End Sub

    ''' <summary>
    ''' Recomputes AREAS_OUTL for the selected area by testing every outlet in the shared dt_OUTL
    ''' table against the area's stored polygon.
    ''' </summary>
    Private Sub Update_Bnt_Click(sender As Object, e As EventArgs) Handles Update_Bnt.Click

        Dim MyAreas_Coord As DataTable                  'To retrieve polygone's coordinates
        Dim _myOutlList As List(Of PointLatLng)
        Dim INSERT_AREA_OUTL As String

        'IF NEEDED SET WAITCURSOR State
        If cboAreas.SelectedValue <= 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        AREA_ID = cboAreas.SelectedValue

        'Get all Vertex Points of the polygone
        _myOutlList = New List(Of PointLatLng)
        MyAreas_Coord = QueryView("Select Lat, Lon, Area_NAME,AREAS.AREA_ID   from AREAS_COORDINATES inner join AREAS on (AREAS.AREA_ID=AREAS_COORDINATES.AREA_ID )  where AREAS_COORDINATES.Area_ID=" & AREA_ID & " order by AREAS.AREA_ID, SeqNum")
        For c = 0 To MyAreas_Coord.Rows.Count - 1
            _myOutlList.Add(New PointLatLng(Double.Parse(MyAreas_Coord.Rows(c)("lat")), Double.Parse(MyAreas_Coord.Rows(c)("Lon"))))
        Next
        ' Closes the ring with the first vertex, as in but_Load, before the point-in-polygon
        ' tests.
        _myOutlList.Add(New PointLatLng(Double.Parse(MyAreas_Coord.Rows(0)("lat")), Double.Parse(MyAreas_Coord.Rows(0)("Lon"))))

        Try

            ' Existing links are removed before the search. If no outlet is found, no insert runs
            ' and the area is left with no AREAS_OUTL rows.
            QueryDelete("Delete From AREAS_OUTL where Area_ID=" & AREA_ID)
            INSERT_AREA_OUTL = "Replace INTO AREAS_OUTL(OUTL_ID, AREA_ID) VALUES "
            Dim nx = 0
            For c = 0 To dt_OUTL.Rows.Count - 1
                If IsPointInPolygon(_myOutlList, New PointLatLng(NZ(dt_OUTL.Rows(c)("LATY_NUM"), 0), NZ(dt_OUTL.Rows(c)("LONX_NUM"), 0))) Then
                    'update the field Area_OUTL from OUTL Table that belong with this outl
                    If nx > 0 Then
                        ' After the first match, each tuple is preceded by a comma. Outlets 12 and
                        ' 40 in area 3 give "VALUES  (12,3), (40,3)", which is sent as a single
                        ' multi-row statement.
                        INSERT_AREA_OUTL = INSERT_AREA_OUTL & ", (" & dt_OUTL.Rows(c)("OUTL_ID") & "," & AREA_ID & ")"
                    Else
                        INSERT_AREA_OUTL = INSERT_AREA_OUTL & " (" & dt_OUTL.Rows(c)("OUTL_ID") & "," & AREA_ID & ")"
                    End If
                    nx = nx + 1
                End If
            Next
            If nx = 0 Then
                MsgBox("No outlets were found within the polygon ---")
            Else
                MsgBox(nx.ToString & " outlets were found within Area " & AREA_ID)
                QueryInsert(INSERT_AREA_OUTL)
            End If
            polygons.Markers.Clear()
            Me.Close()
            ' The wait cursor is reset on success, in the catch, and once more at the end, so
            ' every path leaves the default cursor.
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message)
            Me.Cursor = Cursors.Default
        End Try
        Me.Cursor = Cursors.Default

    End Sub

End Class
