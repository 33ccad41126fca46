Imports System.Data.OleDb
Imports System.Threading
Imports System.Threading.Thread
Imports System.Runtime.InteropServices
Imports System.IO
Imports MySql.Data.MySqlClient
Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports Syncfusion.Windows.Forms.Tools
Imports ZALLALIA.BCGDAL

Partial Public Module Utilities
    '####################
    '#################### - Network drive connection
    '####################
    Public Const NO_ERROR As Integer = 0
    Public Const ForceDisconnect As Integer = 1
    Public Const RESOURCETYPE_DISK As Long = &H1

    ''' <summary>
    ''' The A alias is the ANSI entry point, so the path, user and password are passed as ANSI
    ''' strings. It returns NO_ERROR (0) on success, otherwise a Win32 error code.
    ''' </summary>
    Public Declare Function WNetAddConnection2 Lib "mpr.dll" Alias "WNetAddConnection2A" _
        (ByRef lpNetResource As NETRESOURCE, ByVal lpPassword As String, _
         ByVal lpUserName As String, ByVal dwFlags As Integer) As Integer

    ''' <summary>
    ''' A nonzero fForce, such as ForceDisconnect, drops the connection even when files on it are
    ''' still open.
    ''' </summary>
    Public Declare Function WNetCancelConnection2 Lib "mpr" Alias "WNetCancelConnection2A" _
        (ByVal lpName As String, ByVal dwFlags As Integer, ByVal fForce As Integer) As Integer

    '####################
    '#################### - Screen copy
    '####################
    Private Const SRCCOPY As Integer = &HCC0020

    ''' <summary>
    ''' With SRCCOPY the source pixels are copied unchanged. A zero return means the copy failed.
    ''' </summary>
    Public Declare Function BitBlt Lib "gdi32" Alias "BitBlt" _
        (ByVal hDestDC As IntPtr, ByVal x As Integer, ByVal y As Integer, _
         ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As IntPtr, _
         ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer

    Public HelpFile As String = "Help.chm"
    Public swtiching_markets As Boolean = False
    Public LoggedId As Integer = 0
    Public Called_From_ProcessTactic As Boolean = False
    Public gTacticCheckNodeWhere As String = ""
    Public Model As String

    '####################
    '################ - ID for the highway polygon
    '####################
    Public ghighwayId As Integer
    '####################
    '################ - EDS
    '####################
    Public Archivo_Source As String
    Public fX_coord As Double '-coord
    Public fY_coord As Double '-coord
    Public NB_Cancel_Early As Boolean = False
    Public New_EDS As Boolean = False
    '####################
    ' -Listing of Tactics and Middle console zone values for projects 
    '####################
    Public New_Tactic_File As Boolean = False
    Public Tactic_File_Name As String
    Public Tipo_de_Tactica As String
    Public Polygon_Enter_id As String

    Public MyProgessBarTactic As ToolStripProgressBar
    Public mystatusStripTactic As ToolStripStatusLabel
    '#################### - Running Latest Version (1 = Yes)
    Public Version1 As Integer
    '############################
    '#####Global file with highway polygon object
    Public polygonHighway As GMapPolygon ' filter the traffic only for the highway
    '####################
    ' -in DB Functionality with Market trainings in the application layer 
    '####################
    Public tabComboDORVANEX As DataTable

    ''' - Project Error Log
    Public errorTable As DataTable '' To store Project Error Data table.
    Public DisplayDemogText As Boolean
    Public ApplicationUserTerritory As Integer
    Public DayMonthYear As Boolean '#####User selection of day/Month/Year
    '####################
    '################ - Help Table uploaded from DB- Help Feature
    '####################
    Public tbHelp As DataTable
    Public tbTranslation As DataTable '-Translation Table for Language Conversion
    Public tbTranslationLK As DataTable
    Public Photos_Dir As String '- Location of the stores Photo

    ''' <summary>
    ''' Single keeps about 7 significant digits. Near 100 degrees the step between values is about
    ''' 0.0000076 degrees, so these limits are coarser than Double coordinates.
    ''' </summary>
    Public limit_max_lon, limit_min_lon, limit_max_lat, limit_min_lat As Single
    Public dt_OUTL As DataTable
    Public New_Tactic_id As Integer
    '####################
    '#################### -Creates a thematic method from Ejecutar_Estrategia form  
    '####################
    Public frmThematic1 As frmThematic1
    '####################

    Public polygon As GMapPolygon

    Public Producto As Integer '                               - Model - Used to set the Info Labels, and for Pedestrian Traffic
    Public Prev_Center As PointLatLng '- needed to remember the center on the various paints when changing data in ESTRATEGIA_SCREEN FRMESTRATEGIA form
    Public _Label As String
    ''' <summary>
    ''' Index 0 is blank, so product numbers 1 to 4 index the names directly. The default
    ''' Active_Product of 1 reads "CVS".
    ''' </summary>
    Public Nombre_Productos() As String = {"", "CVS", "SUPER", "T-C", "GNV"}
    ''################## PHOTO FUNCTIONS
    Public pointsBoundary As New List(Of PointLatLng)
    Public Active_Product As Integer = 1
    Public Active_Product_Name As String = ""
    Public rThereCircles As Boolean = False
    Public Product5modeled As Boolean = False
    '############################
    Public PuntoDecimal() As String = {"F2", "F2", "#,###", "F2", "#,###", "#,###", "F2", "#,###", "#,###", "F0", "#,###", "F2", "#,###"}
    '############################
    Public Outlet_Overlay As New GMapOverlay("outlets")
    Public polyOverlay As New GMapOverlay("polygons")
    Public Circle_Overlay As New GMapOverlay("circles")
    Public Traffic_Overlay As New GMapOverlay("traffic")
    Public Demographics_Overlay As New GMapOverlay("demographics")
    Public Demographics_Overlay_areas As New GMapOverlay("demographics_areas")
    Public KML_Overlay As New GMapOverlay("kml")
    Public Dist_Overlay As New GMapOverlay("Distance")
    Public Image_Overlay As New GMapOverlay("Image")
    Public polyHull_Overlay As New GMapOverlay("polyHull")
    '########################

    ''######################################################
    ''####For Markets
    Public ReadOnly objects As New GMapOverlay("objects")
    Public ReadOnly objectsSquare As New GMapOverlay("objectsSquare")
    Public routesOverlay As New GMapOverlay("routes")
    Public ReadOnly objectsPoi As New GMapOverlay("objectsPoi")
    '############################
    Public ReadOnly routes As New GMapOverlay("routes")
    Public ReadOnly polygons As New GMapOverlay("polygons")
    Public ReadOnly objectsMark As New GMapOverlay("objectsMark")

    '''' - Used in Ejecutar_Estrategia
    Public Action_String As String = ""
    Public Language As String = "English"

    Public app_for_JPsurvey As Boolean = False

    '''' Used when passing the Registry info to the Registration form
    Public ApplicationNameRegistro As String = "DORVANEX Analyzer"
    Public ApplicationEmpresaUser As String = "None"
    Public ApplicationUserPassword As String = ""
    Public ApplicationUserID As Integer = 0
    Public ApplicationUserTypeID As Integer = 0
    Public ApplicationUserName As String = ""

    Public timebomb As Integer = 900000 '                      - This determines how long a customer can use the trial version.
    Public EntroDORVANEX As Boolean = False
    ''EDS FILTER
    '##########################################
    Public New_OUTL_ID As Integer = 0
    '############################
    Public Logos_Dir As String = "Images" & IO.Path.DirectorySeparatorChar

    Public Market_Name As String = ""
    Public Country_name As String = ""

    Public KML_DIR As String = ""

    Public version_RO_FORM As Integer = 0

    Public isMoveOutl As Boolean = False
    Public isMoveTraff As Boolean = False
    Public isMoveDemo As Boolean = False

    Public isCreateNewOutlet As Boolean = False
    Public isCreateNewDemographic As Boolean = False
    Public isCreateNewTraffic As Boolean = False

    '*****************Print map*************
    Public myLblstoDisplay As String = ""

    '##################################################
    '''''''DRAW POLY NEW'
    Public Draw_Poly_Flag As Boolean = False
    Public Edit_Poly_Flag As Boolean = False
    Public Draw_Circle_Flag As Boolean = False
    Public Polygon_Edit_NAME As String = ""
    Public OUTL_FILTER As String = "" '- Is used to filter the Outlets
    Public gTreeCheckNodeWhere As String = ""

    Public Overlay_Name() As String = {"", "", "", "", "", "",
     "", "", "", "", "", ""}

    '''''''New DORVANEX Ranges - KEEP THEM BEFORE READING FROM DATABASE'
    Public DORVANEX_RANGO(4) As Integer
    Public AREA_ID As Integer = 0 '- AREA_ID = Area to work at
    Public Edit_Polygon As Boolean = False

    Public _AppID As Integer = 0 ''For Launching Other Apps From DORVANEX
    Public is_Offline_mode As Boolean = False '''' Mode to display message of no internet connection

    Private is_DORVANEXApp_Loading As Boolean = False ''Boolean to tell when DORVANEX has finished loading
    Public is_Tile_position_Fetch As Boolean = False

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so its handlers can touch the map and forms
    ''' directly.
    ''' </summary>
    Public blinkTimer As New System.Windows.Forms.Timer '''Timer to load animation in map
    Public Active_TACTIC_ID As Integer = 0

    ''' <summary>
    ''' FromArgb with three values gives a fully opaque colour, alpha 255.
    ''' </summary>
    Public DORVANEX_APP_COLOR As System.Drawing.Color = Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(246, Byte), Integer))

    '''' PHOTO LIST IMAGE - used in the frmPhoto form
    Public PhotoListName(8) As String
    Public photoList As New ImageList

    Public DefaultLogo As String = "WHITE FLAG.PNG"
    Public DefaultLogoTC As String = "CVS_GAS.PNG"

    Public DmdDsl100 As Boolean = False

    '''##################################################################################################################################################
    '- Reloads the tactic tree of the open strategy screen
    Sub REFRES_TACTIC_TREE()
        Dim fr As Integer
        ' Counts down and stops at the first match, so with several strategy screens open only the
        ' one at the highest index is reloaded.
        For fr = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms.Item(fr).Name = "Ejecutar_Estrategia" Then
                Dim myStrat As Ejecutar_Estrategia
                myStrat = My.Application.OpenForms.Item(fr)
                myStrat.Load_Tree("TACTIC_DATE")
                Exit For
            End If
        Next
    End Sub

#Region "Pricezones"

    Public Sub PriceZonesClear()
        ' Removes every hull drawn by DrawHull. Other overlays are left alone.
        polyHull_Overlay.Polygons.Clear()
    End Sub

    Private Function DrawHull(ByVal title As String, _
                              ByVal points As Object, _
                              ByVal level As Integer, _
                              ByVal color As System.Drawing.Color) As GMapPolygon
        ' points is late bound and must be a point list GMapPolygon accepts. All branches share
        ' the same pen, 3 pixels of black at alpha 80.
        Dim newPoly As New GMapPolygon(points, "polygon")
        If level = 3 Then
            newPoly.Fill = New SolidBrush(System.Drawing.Color.FromArgb(25, System.Drawing.Color.Red))
            newPoly.Name = title
            newPoly.Stroke = New Pen(System.Drawing.Color.FromArgb(80, System.Drawing.Color.Black), 3.0F)
            newPoly.Tag = title
            polyHull_Overlay.Polygons.Add(newPoly)
        ElseIf level = 4 Then
            newPoly.Fill = New SolidBrush(System.Drawing.Color.FromArgb(25, System.Drawing.Color.Red))
            newPoly.Name = title
            newPoly.Stroke = New Pen(System.Drawing.Color.FromArgb(80, System.Drawing.Color.Black), 3.0F)
            newPoly.Tag = title
            polyHull_Overlay.Polygons.Add(newPoly)
        ElseIf level = 1 Then
            ' Alpha 0 makes the level-1 fill fully transparent, so only the outline shows. The
            ' other levels fill at alpha 25 of 255, about 10 percent red.
            newPoly.Fill = New SolidBrush(System.Drawing.Color.FromArgb(0, System.Drawing.Color.Red))
            newPoly.Name = title
            newPoly.Stroke = New Pen(System.Drawing.Color.FromArgb(80, System.Drawing.Color.Black), 3.0F)
            newPoly.Tag = title
            polyHull_Overlay.Polygons.Add(newPoly)
        Else
            newPoly.Fill = New SolidBrush(System.Drawing.Color.FromArgb(25, System.Drawing.Color.Red))
            newPoly.Name = title
            newPoly.Stroke = New Pen(System.Drawing.Color.FromArgb(80, System.Drawing.Color.Black), 3.0F)
            newPoly.Tag = title
            polyHull_Overlay.Polygons.Add(newPoly)
        End If
        Return newPoly
    End Function

    Public Sub PriceZonesShow(ByVal level As Integer, _
                              ByVal myOUTL As String, _
                              ByVal title As String, _
                              ByVal color As System.Drawing.Color, _
                              ByVal ptsHull As Object)

        ' Levels -1 and 0 draw the points as given in level-1 style, with a transparent fill and
        ' no outlet selection. A level outside -1 to 5 draws nothing.
        If level = -1 Then
            DrawHull(title, ptsHull, 1, System.Drawing.Color.Red)
        Else

            If level = 0 Then
                DrawHull(title, ptsHull, 1, System.Drawing.Color.Red)
            End If
            If level = 1 Then
                Dim myHull As GMapPolygon = DrawHull(title, ptsHull, level, System.Drawing.Color.Red)
                Dim selected As String = ""
                For m As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                    Dim marker As GMapMarker = Outlet_Overlay.Markers(m)
                    Dim point As PointLatLng = marker.Position
                    If myHull.IsInside(point) Then
                        ' Every marker Tag in Outlet_Overlay must be non-null and at least three
                        ' characters long or this line throws. Only tags starting with OUT, in any
                        ' case, are collected, and the whole tag goes into the filter.
                        If marker.Tag.ToString.Substring(0, 3).ToUpper = "OUT" Then
                            selected = selected + "OUTL_ID=" + marker.Tag() + " or "
                        End If
                    End If
                Next
                PriceShowSelected(selected, level, myOUTL)
            End If


            If level = 4 Then
                DrawHull(title, ptsHull, level, System.Drawing.Color.Red)
            End If
            If level = 5 Then
                ' Level 5 draws the points as given in level-3 style, skipping the hull step that
                ' level 3 applies.
                DrawHull(title, ptsHull, 3, System.Drawing.Color.Red)
            End If

            If level = 3 Then
                Dim pts_hull_convex As New List(Of PointLatLng)
                Dim chull As New ConvexHullDORVANEX
                ' ptsHull is late bound here and must expose Count. The outline drawn is whatever
                ' chainHull_2D writes into pts_hull_convex, not ptsHull itself.
                chull.chainHull_2D(ptsHull, ptsHull.Count, pts_hull_convex)

                DrawHull(title, pts_hull_convex, level, color)

            End If

            If level = 2 Then
                Dim pts_hull_convex As New List(Of PointLatLng)
                Dim chull As New ConvexHullDORVANEX
                chull.chainHull_2D(ptsHull, ptsHull.Count, pts_hull_convex)

                Dim myHull As GMapPolygon = DrawHull(title, pts_hull_convex, level, color)
                Dim selected As String = ""
                For m As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                    Dim marker As GMapMarker = Outlet_Overlay.Markers(m)
                    Dim point As PointLatLng = marker.Position
                    If myHull.IsInside(point) Then
                        ' Same Tag rule as level 1, but tested against the hull outline instead of
                        ' the raw points.
                        If marker.Tag.ToString.Substring(0, 3).ToUpper = "OUT" Then
                            selected = selected + "OUTL_ID=" + marker.Tag() + " or "
                        End If
                    End If
                Next
                PriceShowSelected(selected, level, myOUTL)
            End If

        End If
    End Sub

    Private Sub PriceShowSelected(ByVal selected As String, _
                                  ByVal level As Integer, _
                                  ByVal myOUTL As String)

        ' When no outlet falls inside the zone, nothing is sent and the zone screen keeps its
        ' previous selection.
        If selected.Length = 0 Then Exit Sub

        ' The selection always ends in " or ", and dropping three characters leaves one trailing
        ' space: tags OUT7 and OUT9 give "OUTL_ID=OUT7 or OUTL_ID=OUT9 or ", trimmed to
        ' "OUTL_ID=OUT7 or OUTL_ID=OUT9 ".
        selected = selected.Substring(0, selected.Length - 3)
        Dim myZones As Frm_TA_PRICES = Nothing
        Dim fr As Integer
        ' The loop has no Exit For, so with several zone screens open the one at the lowest index
        ' wins, and it only receives the selection while visible.
        For fr = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms.Item(fr).Name = "Frm_ZONES_DISPLAYvb" Then
                myZones = My.Application.OpenForms.Item(fr)
            End If
        Next
        If Not myZones Is Nothing Then
            If myZones.Visible Then myZones.setSelected(selected, level, myOUTL)
        End If
    End Sub


#End Region

    Public Function AssembleDateTime(ByVal fecha As Date) As String
        ' Parts are not zero-padded. Month 3, day 5 and 9:07:03 come out as "-3-5 9:7:3", so the
        ' text is not fixed-width and does not sort as a string.
        Return (fecha.Year & "-" & fecha.Month & "-" & fecha.Day & " " & fecha.Hour & ":" & fecha.Minute & ":" & fecha.Second)
    End Function
#Region "SET DROPDOWN"


    Public Sub TS_comboBox_Autosize(ByVal sender As ToolStripComboBox)
        Dim intLength As Int32 = 0
        For intIdx As Int32 = 0 To sender.Items.Count - 1
            Dim tssize As SizeF
            Dim ft As New Font("Arial", 9)
            ' The width comes from each item's displayed text in Arial 9.
            ' With no items DropDownWidth becomes 0.
            tssize = TextRenderer.MeasureText(sender.ComboBox.GetItemText(sender.Items(intIdx)), ft)
            ft.Dispose()
            intLength = Math.Max(CInt(tssize.Width), intLength)
        Next
        sender.DropDownWidth = intLength
    End Sub

    ''' <summary>
    ''' Rebinds the strip combo to a new two-column table. Row 0 of the source becomes the first
    ''' real item, after the optional blank row.
    ''' </summary>
    Public Sub FillStripComboBox(ByVal Combo As ToolStripComboBox, _
                            ByVal tb As DataTable, _
                            ByVal FirstEmpty As Boolean, _
                            Optional ByVal Text As String = "")
        Dim tbAux As New DataTable
        Dim myCol As New System.Data.DataColumn
        Dim myRow As DataRow
        Dim FillCount As Integer

        'Create the Structure
        myCol.DataType = System.Type.GetType("System.String")
        ' I name the columns exactly the way they are in the DB
        myCol.ColumnName = "ID"
        tbAux.Columns.Add(myCol)

        myCol = New System.Data.DataColumn
        myCol.DataType = System.Type.GetType("System.String")
        myCol.ColumnName = "Display"

        tbAux.Columns.Add(myCol)
        'Fill the blank option
        If FirstEmpty Then
            myRow = tbAux.NewRow
            ' Both columns are String, so the blank row's ID is stored as "0" and read back as
            ' text.
            myRow(0) = 0
            'If the text was left empty then blank
            If Text = "" Then
                myRow(1) = ""
            Else
                myRow(1) = Text
            End If
            tbAux.Rows.Add(myRow)
            myRow = Nothing
        End If


        'Fill the Combo
        FillCount = 0
        Try
            ' Source columns are taken by position, 0 as ID and 1 as Display, whatever their
            ' names. A Nothing table or one with fewer than two columns ends in the Catch.
            For FillCount = 0 To tb.Rows.Count - 1
                'insert an empty line
                myRow = tbAux.NewRow
                'copy line from the source table to the aux agents one
                myRow(0) = tb.Rows(FillCount).Item(0)
                myRow(1) = tb.Rows(FillCount).Item(1)
                'Insert the line in the aux table
                tbAux.Rows.Add(myRow)
                myRow = Nothing
            Next
            'Bind the combo to the Data table
            With Combo.ComboBox
                ' tbAux is new on every call, so a refill replaces the list instead of appending
                ' to it.
                .DataSource = tbAux 'This is the data source for your value/member
                .ValueMember = "ID" ' This is how you identifie your items
                .DisplayMember = "Display" ' This is what say over you combo box
            End With


        Catch ex As System.Exception
            ' An exception before binding leaves the control on its previous DataSource.
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub
#End Region
    Public Sub set_dropdownwith(combo As ToolStripComboBox)
        Dim intLength As Int32 = 0
        Dim ft As New Font("Arial", 9)
        For intIdx As Int32 = 0 To combo.Items.Count - 1
            Dim tssize As SizeF

            ' Measures the displayed text of each item, so DisplayMember must already be set for
            ' bound lists.
            Dim tstext As String = combo.ComboBox.GetItemText(combo.ComboBox.Items(intIdx))
            tssize = TextRenderer.MeasureText(combo.ComboBox.GetItemText(combo.ComboBox.Items(intIdx)), ft)
            intLength = Math.Max(CInt(tssize.Width), intLength)
        Next
        ft.Dispose()
        ' With no items, or only empty texts, the existing width is kept. The extra 2 pixels are
        ' margin.
        If intLength > 0 Then
            combo.ComboBox.DropDownWidth = intLength + 2
        End If
    End Sub
#Region "FILL COMBOS"

    Public Sub FillComboBox(ByVal Combo As ComboBox, _
                            ByVal tb As DataTable, _
                            ByVal FirstEmpty As Boolean, _
                            Optional ByVal Text As String = "")
        Dim tbAux As New DataTable
        Dim myCol As New System.Data.DataColumn
        Dim myRow As DataRow
        Dim FillCount As Integer

        'Create the Structure
        myCol.DataType = System.Type.GetType("System.String")
        ' I name the columns exactly the way they are in the DB
        myCol.ColumnName = "ID"
        tbAux.Columns.Add(myCol)

        myCol = New System.Data.DataColumn
        myCol.DataType = System.Type.GetType("System.String")
        myCol.ColumnName = "Display"

        tbAux.Columns.Add(myCol)
        'Fill the blank option
        If FirstEmpty Then
            myRow = tbAux.NewRow
            myRow(0) = 0
            'If the text was left empty then blank
            If Text = "" Then
                myRow(1) = ""
            Else
                myRow(1) = Text
            End If
            tbAux.Rows.Add(myRow)
            myRow = Nothing
        End If


        'Fill the Combo
        FillCount = 0
        Try
            For FillCount = 0 To tb.Rows.Count - 1
                'insert an empty line
                myRow = tbAux.NewRow
                'copy line from the source table to the aux agents one
                myRow(0) = NZ(tb.Rows(FillCount).Item(0), 0)
                myRow(1) = NZ(tb.Rows(FillCount).Item(1), "")
                'Insert the line in the aux table
                tbAux.Rows.Add(myRow)
                myRow = Nothing
            Next
            'Bind the combo to the Data table
            With Combo
                .DataSource = tbAux 'This is the data source for your value/member
                .ValueMember = "ID" ' This is how you identifie your items
                .DisplayMember = "Display" ' This is what say over you combo box
            End With


        Catch ex As System.Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub



    Public Sub Fill_Listbox(ByVal Combo As ListBox, _
                            ByVal tb As DataTable, _
                            ByVal FirstEmpty As Boolean, _
                            Optional ByVal Text As String = "")
        Dim tbAux As New DataTable
        Dim myCol As New System.Data.DataColumn
        Dim myRow As DataRow
        Dim FillCount As Integer

        'Create the Structure
        myCol.DataType = System.Type.GetType("System.String")
        ' I name the columns exactly the way they are in the DB
        myCol.ColumnName = "ID"
        tbAux.Columns.Add(myCol)

        myCol = New System.Data.DataColumn
        myCol.DataType = System.Type.GetType("System.String")
        myCol.ColumnName = "Display"

        tbAux.Columns.Add(myCol)
        'Fill the blank option
        If FirstEmpty Then
            myRow = tbAux.NewRow
            myRow(0) = 0
            'If the text was left empty then blank
            If Text = "" Then
                myRow(1) = ""
            Else
                myRow(1) = Text
            End If
            tbAux.Rows.Add(myRow)
            myRow = Nothing
        End If


        'Fill the List
        FillCount = 0
        Try
            ' Same column and fallback rules as FillComboBox, applied to a ListBox.
            For FillCount = 0 To tb.Rows.Count - 1
                'insert an empty line
                myRow = tbAux.NewRow
                'copy line from the source table to the aux agents one
                myRow(0) = NZ(tb.Rows(FillCount).Item(0), 0)
                myRow(1) = NZ(tb.Rows(FillCount).Item(1), "")
                'Insert the line in the aux table
                tbAux.Rows.Add(myRow)
                myRow = Nothing
            Next
            'Bind the list to the Data table
            With Combo
                .DataSource = tbAux 'This is the data source for your value/member
                .ValueMember = "ID" ' This is how you identifie your items
                .DisplayMember = "Display" ' This is what say over you combo box
            End With


        Catch ex As System.Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub
    Public Sub FillComboBoxAdv(ByVal Combo As ToolStripComboBoxEx, _
                           ByVal tb As DataTable, _
                           ByVal FirstEmpty As Boolean, _
                           Optional ByVal Text As String = "")
        Dim tbAux As New DataTable
        Dim myCol As New System.Data.DataColumn
        Dim myRow As DataRow
        Dim FillCount As Integer

        'Create the Structure
        myCol.DataType = System.Type.GetType("System.String")
        ' I name the columns exactly the way they are in the DB
        myCol.ColumnName = "ID"
        tbAux.Columns.Add(myCol)

        myCol = New System.Data.DataColumn
        myCol.DataType = System.Type.GetType("System.String")
        myCol.ColumnName = "Display"

        tbAux.Columns.Add(myCol)
        'Fill the blank option
        If FirstEmpty Then
            myRow = tbAux.NewRow
            myRow(0) = 0
            'If the text was left empty then blank
            If Text = "" Then
                myRow(1) = ""
            Else
                myRow(1) = Text
            End If
            tbAux.Rows.Add(myRow)
            myRow = Nothing
        End If


        'Fill the Combo
        FillCount = 0
        Try
            ' Same rules as FillComboBox. The binding goes through the inner ComboBox of the
            ' Syncfusion strip control.
            For FillCount = 0 To tb.Rows.Count - 1
                'insert an empty line
                myRow = tbAux.NewRow
                'copy line from the source table to the aux agents one
                myRow(0) = NZ(tb.Rows(FillCount).Item(0), 0)
                myRow(1) = NZ(tb.Rows(FillCount).Item(1), "")
                'Insert the line in the aux table
                tbAux.Rows.Add(myRow)
                myRow = Nothing
            Next
            'Bind the combo to the Data table
            With Combo.ComboBox
                .DataSource = tbAux 'This is the data source for your value/member
                .ValueMember = "ID" ' This is how you identifie your items
                .DisplayMember = "Display" ' This is what say over you combo box
            End With


        Catch ex As System.Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub

    ''' <summary>
    ''' Fill combo of icons class ComboIcon
    ''' </summary>
    Public Sub FillComboBoxIcon(ByVal Combo As ComboIcon, _
                            ByVal tb As DataTable, _
                            ByVal FirstEmpty As Boolean, _
                            Optional ByVal Text As String = "")
        Dim tbAux As New DataTable
        Dim myCol As New System.Data.DataColumn
        Dim myRow As DataRow
        Dim FillCount As Integer

        'Create the Structure
        myCol.DataType = System.Type.GetType("System.String")
        ' I name the columns exactly the way they are in the DB
        myCol.ColumnName = "ID"
        tbAux.Columns.Add(myCol)

        myCol = New System.Data.DataColumn
        myCol.DataType = System.Type.GetType("System.String")
        myCol.ColumnName = "Display"

        tbAux.Columns.Add(myCol)
        'Fill the blank option
        If FirstEmpty Then
            myRow = tbAux.NewRow
            myRow(0) = 0
            'If the text was left empty then blank
            If Text = "" Then
                myRow(1) = ""
            Else
                myRow(1) = Text
            End If
            tbAux.Rows.Add(myRow)
            myRow = Nothing
        End If


        'Fill the Combo
        FillCount = 0
        Try
            ' Same rules as FillComboBox. ComboIcon is bound directly.
            For FillCount = 0 To tb.Rows.Count - 1
                'insert an empty line
                myRow = tbAux.NewRow
                'copy line from the source table to the aux agents one
                myRow(0) = NZ(tb.Rows(FillCount).Item(0), 0)
                myRow(1) = NZ(tb.Rows(FillCount).Item(1), "")
                'Insert the line in the aux table
                tbAux.Rows.Add(myRow)
                myRow = Nothing
            Next
            'Bind the combo to the Data table
            With Combo
                .DataSource = tbAux 'This is the data source for your value/member
                .ValueMember = "ID" ' This is how you identifie your items
                .DisplayMember = "Display" ' This is what say over you combo box
            End With


        Catch ex As System.Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub

#End Region

End Module
