' Helpers for the map screen and its host machine. A zone outline is built as a convex hull around
' outlet rows, drawn on an overlay, and each vertex is written to ZONES_COORDINATES through BD. An
' outlet's volume chart is turned into an image marker with a balloon tooltip on the shared
' objects overlay, and the blink routine later clears pens on those same image markers. Other
' helpers return language-dependent option lists by field name, map network drives, read the
' current user name and test whether a folder can be written to.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Security.Principal
Imports System.ComponentModel
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports ZALLALIA.MYBCG.NET

Partial Module Utilities

    ''' <summary>
    ''' Each outlet row adds five points: the outlet itself and the four diagonal corners of a
    ''' square 2 × _size wide around it. The hull therefore wraps small squares rather than bare
    ''' outlets, so even one or two outlets give an outline with area. For example, an outlet at
    ''' (10.0, -70.0) adds (9.9993, -70.0007), (10.0007, -69.9993), (9.9993, -69.9993) and (10.0007,
    ''' -70.0007). The hull is drawn first and stored afterwards, so a failed insert leaves the
    ''' polygon on the map.
    ''' </summary>
    Sub save_Polygon_Hull(myBCGmap As GMapControl, _myTb As DataTable, _Overlay As GMapOverlay, zoneID As Integer)
        Dim points As New List(Of PointLatLng)

        ' Half-width of each square, in degrees of latitude and longitude.
        Dim _size As Single = 0.0007
        ' Add each outlet and four offset points around it
        For i As Integer = 0 To _myTb.Rows.Count - 1
            Dim _lat = _myTb.Rows(i)("Laty_Num")
            Dim _lon = _myTb.Rows(i)("LonX_Num")
            points.Add(New PointLatLng(_lat, _lon))
            points.Add(New PointLatLng(_lat - _size, _lon - _size))
            points.Add(New PointLatLng(_lat + _size, _lon + _size))
            points.Add(New PointLatLng(_lat - _size, _lon + _size))
            points.Add(New PointLatLng(_lat + _size, _lon - _size))
        Next 'i

        ' Convex hull operation
        Dim result_points As New List(Of PointLatLng)()
        Dim CHull As New ConvexHullDORVANEX()
        ' The hull is written into result_points, and only that list is drawn and stored; the
        ' padded input list is not.
        CHull.chainHull_2D(points, points.Count, result_points)

        ' Display the result
        Dim polygon = New GMapPolygon(result_points, "polygon") With {.Fill = (New SolidBrush(Color.FromArgb(50, Color.Aquamarine))), .Name = "", .Stroke = New Pen(Color.Brown, 3), .Tag = zoneID}
        ' The polygon's Tag carries zoneID, which links the drawn shape to the rows inserted
        ' below.
        _Overlay.Polygons.Add(polygon)
        ' Store the hull coordinates of the zone
        For Each point As PointLatLng In result_points
            ' The marker is never added to an overlay. Only its Position is read, and it holds the
            ' same coordinates as point.
            Dim m_marker As GMapMarker = New GMarkerGoogle(point, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.white_small)
            ' InvariantCulture keeps a dot as the decimal separator. Under a comma-decimal
            ' culture, -70.0007 would become "-70,0007" and add an extra value to the column list.
            Dim Query1 = "insert into ZONES_COORDINATES(lat,lon,zone_id) values(" & m_marker.Position.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & m_marker.Position.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) & "," & zoneID & ")"
            BD.QueryInsert(Query1)
        Next

    End Sub


    ''' <summary>
    ''' The chart form is set up with the outlet ID and map, then shown while still invisible so its
    ''' chart can be rendered. Its image becomes both the marker picture and the tooltip picture,
    ''' and the form is closed once the bitmap exists.
    ''' </summary>
    Sub Graph_Tooltip(ByRef _ID As Integer, _myMap As GMapControl)
        Dim f1 As New Volume_Chart
        With f1
            .Visible = False
            .iniID(_ID, _myMap)
            .Show()
        End With

        ' TryCast yields Nothing when the clipboard holds no image or a non-Bitmap image, and that
        ' sends control to the direct render below.
        Dim bmp As Bitmap = TryCast(Clipboard.GetImage(), Bitmap)
        If bmp Is Nothing Then bmp = New Bitmap(f1.Chart1.Width, f1.Chart1.Height) : f1.Chart1.DrawToBitmap(bmp, f1.Chart1.ClientRectangle) ' Mono's clipboard keeps no image

        ' The query is filtered by the active tactic, the active product and the outlet, and only
        ' the first row is read. An empty result throws at Rows(0).
        Dim Query1 = "Select LATY_NUM, LONX_NUM, OUTL_NAME FROM VVSR_TAC Where TACTIC_ID=" & Active_TACTIC_ID & " And Ref_Prod=" & Active_Product & " And OUTL_ID=" & _ID
        Dim _MyTb = BD.queryDataTable(Query1)
        Dim _lat As Single = _MyTb.Rows(0).Item("LATY_NUM")
        Dim _lon As Single = _MyTb.Rows(0).Item("LONX_NUM")

        Dim marker As GMapMarker = New GMapMarkerImage(New PointLatLng(_lat, _lon), bmp, False)
        objects.Markers.Add(marker)
        With marker
            ' The count is read after the marker was added, so it includes this marker. The first
            ' chart on an empty overlay gets "CHART|1".
            .Tag = "CHART" & "|" & objects.Markers.Count
            .ToolTip = New DORVANEXBaloonToolTip(marker, bmp)
            .ToolTipMode = MarkerTooltipMode.OnMouseOver
            ' For example, ID 42 and name "North" give "42:  -/- North".
            .ToolTipText = _ID & ":  -/- " & _MyTb.Rows(0).Item("OUTL_NAME")
            .Size = New Size(120, 120)
            .IsVisible = True
        End With

        ' DrawToBitmap has already copied the chart into bmp, so closing the form does not clear
        ' the picture. Refresh redraws the map so the new marker appears.
        f1.Close()
        _myMap.Refresh()
    End Sub

    ''' <summary>
    ''' Returns the label list for a field name in the current Language. If the language or the name
    ''' is not matched, the five-entry default ending in "Mall" is returned. Every array is created
    ''' anew on each call, so a caller that edits the result does not change later results.
    ''' </summary>
    Function DLookup_Array(Nombre_Array As String) As Array
        Dim arrDatos As Array = New String() {"", "", "", "", "Mall"}

        Dim arrayclass = New String() {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}

        If Language = "English" Then
            Select Case Nombre_Array
                ' Version1 above 1 selects the seven-label list; otherwise the six-label list is
                ' used. The Spanish branch makes the same choice.
                Case "TYPE_OF_OPERATION" : arrDatos = If(Version1 > 1, {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}, {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"})
                Case "TYPE_LOCATION"
                    arrDatos = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                ' Names such as CNG_ACCESS_RATE or LOTFRONT have no English case and fall back to
                ' the default array.
                Case "DSL_ACCESS_RATE", "VISIBILITY_RATING", "CST_PED_RATE" : arrDatos = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                Case "HYPERMARKET_TYPE" : arrDatos = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                Case "SITE_LOCATION" : arrDatos = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                Case "CST_INSIDE_APPEARANCE" : arrDatos = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
            End Select
        ElseIf Language = "Spanish" Then
            ' This one rating list serves most of the Spanish rating fields listed in the Select
            ' below.
            Dim arrayGNVTelem = New String() {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}

            Dim arrayCadTRA = New String() {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
            Dim arrayCadTipo = New String() {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
            Dim arrayCadSITlocation = New String() {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}

            Dim arrayIslas = New String() {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
            Dim arrayDifFormato = New String() {"N/A", "Otro", "Four Square", "Peaje"}

            Dim arrayBarreraD = New String() {"Sin", "Total", "Parcial"}

            Select Case Nombre_Array
                'Estructura 
                'Acceso
                Case "TYPE_OF_OPERATION" : arrDatos = If(Version1 > 1, {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}, {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"})
                    'Estructura
                    'Telemetria
                Case "DSL_ACCESS_RATE" : arrDatos = arrayGNVTelem
                Case "CNG_ACCESS_RATE" : arrDatos = arrayGNVTelem
                Case "GNV_Accesibilidad" : arrDatos = arrayGNVTelem
                Case "GNV_APPEARANCE" : arrDatos = arrayGNVTelem
                    'Estructura
                    'Visibilidad
                Case "VISIBILITY_RATING" : arrDatos = arrayGNVTelem
                Case "CST_PED_RATE" : arrDatos = arrayGNVTelem
                    'Estructura
                    'Representatividad
                Case "TYPE_LOCATION" : arrDatos = arrayCadTRA
                Case "HYPERMARKET_TYPE" : arrDatos = arrayCadTipo
                Case "SITE_LOCATION" : arrDatos = arrayCadSITlocation
                    'Estructura 
                    '4D
                Case "APPEARANCE_RATING" : arrDatos = arrayGNVTelem
                Case "CST_INSIDE_APPEARANCE" : arrDatos = arrayGNVTelem
                Case "ADDRESS1_BARRIER" : arrDatos = arrayBarreraD
                Case "ADDRESS2_BARRIER" : arrDatos = arrayBarreraD
                    'Estructura 
                    'Seguridad
                Case "NEAR_FAR_CORNER" : arrDatos = {"N/A", "Cercana", "Lejana"}
                Case "FORECOURT_LAYOUT" : arrDatos = {"N/A", "Otro", "Four Square", "Peaje"}
                ' This field follows the same Version1 switch as TYPE_OF_OPERATION, choosing
                ' between the four-entry and six-entry layouts.
                Case "Disposicion_Islas_GNV" : arrDatos = If(Version1 > 1, arrayDifFormato, arrayIslas)
                Case "PAYMENT_LOCATION" : arrDatos = {" ", "Isla", "T-C", "Caseta"}
                    'Estructura
                    'Tienda
                Case "LOTFRONT" : arrDatos = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                Case "LOTDEPTH" : arrDatos = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                Case "ACCESSIBILITY_RATING" : arrDatos = arrayGNVTelem
                Case "CST_SELLING_AREA" : arrDatos = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    'Estructura 
                    'ADD
                Case "CST_STORE_TYPE" : arrDatos = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                Case "CST_GONDOLAS_SIZE" : arrDatos = {"N/A", "Pequeña", "Mediana", "Grande"}
                Case "WSH_FAC_TYPE" : arrDatos = {" ", "Manual", "Automatico"}

            End Select
        ElseIf Language = "Portuguese" Then
            ' The Portuguese lists begin with a single space where the other languages use "N/A"
            ' or "None".
            Dim arrayCadTRA = New String() {" ", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
            Dim arrayCadTipo = New String() {" ", "Grande", "Pequeno", "Atacadista", "Especialista", "Outro"}
            Dim arrayCadSITlocation = New String() {" ", "Mitad de Cuadra", "Esquina", "Interseccion-T", "Esq. con 1 Acceso", "Lejos de Calle", "Especifique"}

            Dim arrayCadAcceso = New String() {"Nenhum", "Arrendatario", "Compania", "Distribuidor", "Outro", "Fechado", "Em Const."}
            Dim arrayGNVTelem = New String() {"Nenhuma", "Inferior", "< Media", "Media", "> Media", "Superior"}
            Dim arrayBarreraD = New String() {"Sem", "Total", "Parcial"}

            Dim arrayEsquina = New String() {" ", "NEAR", "FAR"}
            Dim arrayIslas = New String() {" ", "Paralelo", "Four Square", "SG Fila Unica", "SG Multiplas Filas", "Outros"}
            Dim arrayCajas = New String() {" ", "Ilha de Bombas", "Loja"}

            Dim arrayLotFront = New String() {"Nenhum", "20M o Menos", "21-30M", "31-40M", "41-60M", "61-100M", "Mas de 100M"}
            Dim arrayLotDepth = New String() {" ", "Menos de 40", "40-80", "81-120M", "121-160", "Mais que 160"}

            Dim arrayAreaVend = New String() {" ", "Loja Conv.", "Snack Shop", "Stand-Alone"}
            Dim arrayGondolSize = New String() {" ", "Pequeno", "Medio", "Grande"}
            Dim arrayWshFac = New String() {"Nenhum", "Manual", "Automatica"}

            Select Case Nombre_Array
                Case "TYPE_LOCATION" : arrDatos = arrayCadTRA
                Case "HYPERMARKET_TYPE" : arrDatos = arrayCadTipo
                Case "SITE_LOCATION" : arrDatos = arrayCadSITlocation
                Case "TYPE_OF_OPERATION" : arrDatos = arrayCadAcceso
                Case "DSL_ACCESS_RATE", "CNG_ACCESS_RATE", "GNV_Accesibilidad", "VISIBILITY_RATING", "CST_PED_RATE", "APPEARANCE_RATING", "CST_INSIDE_APPEARANCE", "ACCESSIBILITY_RATING" : arrDatos = arrayGNVTelem
                Case "ADDRESS1_BARRIER", "ADDRESS2_BARRIER" : arrDatos = arrayBarreraD
                Case "NEAR_FAR_CORNER" : arrDatos = arrayEsquina
                Case "FORECOURT_LAYOUT" : arrDatos = arrayIslas
                Case "PAYMENT_LOCATION" : arrDatos = arrayCajas
                ' Both lot dimensions share the frontage list. CST_SELLING_AREA takes the list
                ' named arrayLotDepth.
                Case "LOTFRONT", "LOTDEPTH" : arrDatos = arrayLotFront
                Case "CST_SELLING_AREA" : arrDatos = arrayLotDepth
                Case "CST_STORE_TYPE" : arrDatos = arrayAreaVend
                Case "CST_GONDOLAS_SIZE" : arrDatos = arrayGondolSize
                Case "WSH_FAC_TYPE" : arrDatos = arrayWshFac
            End Select
        End If

        Return arrDatos
    End Function

    ''' <summary>
    ''' Stops the blink timer, then goes through every marker on the overlay. Only image markers
    ''' have their outline pen disposed and cleared; other markers are left as they are.
    ''' </summary>
    Sub buttonStopBlink_Click(sender As Object, e As EventArgs)
        blinkTimer.[Stop]()
        For Each marker As GMapMarker In objects.Markers
            If TypeOf marker Is GMapMarkerImage Then
                Dim mm = TryCast(marker, GMapMarkerImage)
                ' An image marker may hold no pen at this point. Clearing the reference keeps a
                ' disposed pen from being drawn.
                If mm.OutPen IsNot Nothing Then mm.OutPen.Dispose()
                mm.OutPen = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' Calls the Win32 WNetAddConnection2 function. When the user name and password are Nothing,
    ''' the current logon credentials are used. A drive letter 'Z' becomes the local name "Z:".
    ''' </summary>
    Public Sub MapNetworkDrive(ByVal UncPath As String, ByVal DriveLetter As Char, ByVal Persistent As Boolean, Optional ByVal ConnectionUsername As String = Nothing, Optional ByVal ConnectionPassword As String = Nothing)
        If String.IsNullOrEmpty(UncPath) Then Throw New ArgumentException("No UNC path specified", "UncPath")

        Dim NetRes As New NETRESOURCE
        With NetRes
            ' A drive mapping rather than a printer.
            .dwType = RESOURCETYPE_DISK
            .lpLocalName = DriveLetter & ":"
            .lpRemoteName = UncPath
        End With

        Dim CONNECT_UPDATE_PROFILE As UInteger = &H1
        Dim dwFlags As UInteger = 0
        ' CONNECT_UPDATE_PROFILE stores the mapping in the user profile so it is restored at later
        ' logons. With 0, the mapping lasts only for this session.
        If Persistent Then dwFlags = CONNECT_UPDATE_PROFILE

        Dim Result As Integer = WNetAddConnection2(NetRes, ConnectionPassword, ConnectionUsername, dwFlags)

        ' Any nonzero result code is raised as a Win32Exception, which carries the system message
        ' for that code.
        If Result <> 0 Then Throw New Win32Exception(Result)

    End Sub

    Public Function GetUserName() As String
        If TypeOf My.User.CurrentPrincipal Is WindowsPrincipal Then


            ' A Windows name has the form "DOMAIN\name", and the part after the backslash is
            ' returned: "DOMAIN\name" gives "name". A name without a backslash has no parts(1) and
            ' throws.
            Dim parts As String() = Split(My.User.Name, "\")
            Dim username As String = parts(1)
            Return username


        Else
            Return My.User.Name
        End If
    End Function

    ''' <summary>
    ''' Runs "net use X: path" without the shell. True means only that the process started; the
    ''' method does not wait for it or check its exit code. A start failure shows the message and
    ''' returns False.
    ''' </summary>
    Public Function MapDrive(driveLetter As String, UNCPath As String) As Boolean
        'create a new process info
        Dim ProcInfo As New System.Diagnostics.ProcessStartInfo("net.exe", "use " & driveLetter & ": " & UNCPath)
        'disable shell execute
        ProcInfo.UseShellExecute = False
        'try mapping
        Try
            'start the net command
            Dim proc As Process = Process.Start(ProcInfo)
            ' Disposing releases the process handle without waiting for net.exe to finish.
            proc.Dispose()
            Return True
        Catch ex As Exception
            'catch and show errors
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Write access is tested by creating check.txt in the folder. The file is left in place, and
    ''' any exception (missing folder, denied access, bad path) counts as no access.
    ''' </summary>
    Public Function Do_U_Have_permission(Directory As String) As Boolean
        Dim Access As Boolean = False
        Try
            ' "C:\Data" gives "C:\Data\check.txt", and an existing file of that name is
            ' overwritten as empty.
            File.Create(Directory & "\check.txt").Dispose()
            Access = True
        Catch ex As Exception

        End Try

        If Not Access Then
            MsgBox("Please check you default directory.  Does not seems to be a valid directory...")
            Return False
        Else
            Return True
        End If
    End Function
End Module
