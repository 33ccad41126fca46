' Provides map and location helpers. It draws a circular area around an outlet on a GMap overlay,
' centres a map on the mean of queried coordinates, and checks whether a photo path or URL exists.
' It also reverse-geocodes coordinates through the public Nominatim service, either as one
' interactive lookup or as a batch pass that writes results back to table D. Both geocoding
' routines send the same request, wrap the JSON reply under one root key and convert it to XML, so
' that address parts can be read as child nodes.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports System.Net
Imports System.Xml
Imports Newtonsoft.Json
Imports MySql.Data.MySqlClient

Partial Public Module Utilities
    ''' <summary>
    ''' Values start at 1, so 0 is not a member.
    ''' </summary>
    Public Enum AppID
        Analyzer = 1
        Planner = 2
        Optimizer = 3
        Survey = 4
    End Enum

    ''' <summary>
    ''' The field order matches the Win32 NETRESOURCE structure, which matters if it is marshalled
    ''' to native networking calls.
    ''' </summary>
    Public Structure NETRESOURCE
        Public dwScope As Integer
        Public dwType As Integer
        Public dwDisplayType As Integer
        Public dwUsage As Integer
        Public lpLocalName As String
        Public lpRemoteName As String
        Public lpComment As String
        Public lpProvider As String
    End Structure

    Public Sub Pin_on_Outlet(Outlet_Clicked As Integer)
        ' The union yields one row per outlet. An outlet with an OUTL_TAC row for the active
        ' tactic takes its coordinates from OUTL_TAC, and every other outlet takes them from OUTL.
        ' The tactic id and the clicked id are concatenated straight into the SQL.
        Dim mydataoutl As DataTable = BD.QueryView("Select laty_num, lonx_num, OUTL_NAME From  (" &
                                                   "(Select outl_id, laty_num, lonx_num,  p1_br_name,outl_name, type_of_operation, 0 as tac_id " &
                                                   "from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & Active_TACTIC_ID & ")  " &
                                                   "UNION " &
                                                   " Select outl_id, laty_num, lonx_num,  p1_br_name,outl_name, type_of_operation, TACTIC_ID " &
                                                   " From OUTL_TAC Where TACTIC_ID = " & Active_TACTIC_ID & " )) As TB1 " &
                                                   "Where OUTL_ID=" & Outlet_Clicked)
        ' Uses the first returned row, so the clicked id must match a row. DrawCircleSCB receives
        ' the outlet position and the fixed 0.0394, and the points it returns become the polygon.
        Dim t_area = New GMapPolygon(DrawCircleSCB(New PointLatLng(mydataoutl.Rows(0)("laty_num"), mydataoutl.Rows(0)("lonx_num")), 0.0394), "polygon")
        ' A TA_Transparency of zero or below falls back to alpha 50. FromArgb keeps the RGB of
        ' Color.Transparent and replaces only its alpha.
        t_area.Fill = New SolidBrush(System.Drawing.Color.FromArgb(If(My.Settings.TA_Transparency <= 0, 50, My.Settings.TA_Transparency), Color.Transparent))
        t_area.Stroke = New Pen(Color.Green, 3)
        ' The tag joins the label T.A. and the outlet id with a pipe, for example T.A.|42 for
        ' outlet 42.
        t_area.Tag = "T.A." & "|" & Outlet_Clicked

        ' Each call adds another polygon, and nothing is removed from Circle_Overlay here.
        Circle_Overlay.Polygons.Add(t_area)
    End Sub

    ''' <summary>
    ''' The query must return columns named lat and lon. The centre is their arithmetic mean, kept
    ''' in Single; for example, rows (4,10) and (6,20) give (5,15).
    ''' </summary>
    Public Sub CenterAreaInMap(mysql_strg As String, mymap As GMapControl)
        Dim myTableDMD As DataTable
        myTableDMD = BD.QueryView(mysql_strg)
        Dim Lat As Single = 0.0
        Dim Lon As Single = 0.0
        For Each row As System.Data.DataRow In myTableDMD.Rows
            Lat += row("lat")
            Lon += row("lon")
        Next
        Lat = Lat / myTableDMD.Rows.Count
        Lon = Lon / myTableDMD.Rows.Count
        mymap.Position = New PointLatLng(Lat, Lon)

    End Sub

    ''' <summary>
    ''' Looks up one coordinate pair and shows the address in an input dialog. It returns True on
    ''' success, or False after showing the error together with the coordinates. The parameters are
    ''' untyped, so their string forms go directly into the query string.
    ''' </summary>
    Public Function MY_Loc_info(lat, lon)
        Try
            Dim mysql_web_address As String = "https://nominatim.openstreetmap.org/reverse?format=jsonv2&lat=" & lat & "&lon=" & lon & "&zoom=18&addressdetails=1"
            Dim request As Net.HttpWebRequest
            Dim response As Net.HttpWebResponse = Nothing
            Dim reader As IO.StreamReader
            Dim resp As String = Nothing
            request = WebRequest.Create(mysql_web_address)
            ' Sets a User-Agent on the request, because Nominatim expects clients to identify
            ' themselves.
            request.UserAgent = ".NET Framework Test Client"

            response = request.GetResponse()
            Using response
                reader = New IO.StreamReader(response.GetResponseStream())
                Using reader
                    resp = reader.ReadToEnd()
                End Using
            End Using
            ' DeserializeXmlNode needs a single root property to build a document element, so the
            ' reply is nested under root and its keys become child elements.
            resp = "{ 'root': " & resp & " }"
            Dim xml As XmlDocument = JsonConvert.DeserializeXmlNode(resp)
            Dim root As XmlElement = xml.DocumentElement

            Dim tag_display_name As XmlNodeList = root.GetElementsByTagName("display_name")
            Dim tag_address As XmlNodeList = root.GetElementsByTagName("address")

            ' Only the first address element is used, and its children keep the key order of the
            ' JSON reply.
            Dim tag_address_parts As XmlNodeList = tag_address.Item(0).ChildNodes


            ' Road, Town, City and State are taken by position from the second through fifth
            ' address children, whatever their keys are. An address with fewer than five children
            ' raises an exception, which is handled below.
            DORVANEXInputBox.DORVANEXCollectDataInput1("Map Info: ", tag_display_name(0).InnerText & vbCrLf &
                                             "Road:" & Convert.ToString(tag_address_parts(1).InnerText) & vbCrLf &
                                             "Town:" & Convert.ToString(tag_address_parts(2).InnerText) & vbCrLf &
                                             "City:" & Convert.ToString(tag_address_parts(3).InnerText) & vbCrLf &
                                             "State:" & Convert.ToString(tag_address_parts(4).InnerText))
            Return True
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "From: " & lat & ", " & lon)
            Return False
        End Try
    End Function

    Public Sub MY_Loc_info_Data()
        ' Fetches only the rows whose Municipio still equals DMD_TXT. Each of those rows is then
        ' geocoded with its own sequential request.
        Dim demandRowsToGeocode As DataTable = BD.queryDataTable("Select DMD_ID, LATY_NUM, LONX_NUM From D Where Municipio=DMD_TXT;")
        Dim total = demandRowsToGeocode.Rows.Count
        For i As Integer = 0 To total - 1 Step 1
            ' The Try covers a single row, so a failed request or a missing element shows a
            ' message and the loop moves on to the next row.
            Try
                Dim mysql_web_address As String = "https://nominatim.openstreetmap.org/reverse?format=jsonv2&lat=" & demandRowsToGeocode.Rows(i)("LATY_NUM") & "&lon=" & demandRowsToGeocode.Rows(i)("LONX_NUM") & "&zoom=18&addressdetails=1"
                Dim request As Net.HttpWebRequest
                Dim response As Net.HttpWebResponse = Nothing
                Dim reader As IO.StreamReader
                Dim resp As String = Nothing
                request = WebRequest.Create(mysql_web_address)
                request.UserAgent = ".NET Framework Test Client"

                response = request.GetResponse()
                Using response
                    reader = New IO.StreamReader(response.GetResponseStream())
                    Using reader
                        resp = reader.ReadToEnd()
                    End Using
                End Using

                resp = "{ 'root': " & resp & " }"
                Dim xml As XmlDocument = JsonConvert.DeserializeXmlNode(resp)
                Dim root As XmlElement = xml.DocumentElement
                Dim tag_display_name As XmlNodeList = root.GetElementsByTagName("display_name")
                Dim tag_address As XmlNodeList = root.GetElementsByTagName("address")
                Dim tag_address_parts As XmlNodeList = tag_address.Item(0).ChildNodes
                Dim Muni = ""
                Dim Vereda = ""

                ' Muni is the first of children 0 to 5 whose key is municipality or whose text
                ' contains (Municipio). Indexes 0 to 3 are read without a Count check, so fewer
                ' than four children throws into this row's Catch. For example, children road,
                ' hamlet, municipality, state give Muni from index 2.
                If tag_address_parts(0).Name = "municipality" Or tag_address_parts(0).InnerText Like "*(Municipio)*" Then
                    Muni = tag_address_parts.Item(0).InnerText
                ElseIf tag_address_parts(1).Name = "municipality" Or tag_address_parts(1).InnerText Like "*(Municipio)*" Then
                    Muni = tag_address_parts.Item(1).InnerText
                ElseIf tag_address_parts(2).Name = "municipality" Or tag_address_parts(2).InnerText Like "*(Municipio)*" Then
                    Muni = tag_address_parts.Item(2).InnerText
                ElseIf tag_address_parts(3).Name = "municipality" Or tag_address_parts(3).InnerText Like "*(Municipio)*" Then
                    Muni = tag_address_parts.Item(3).InnerText
                ElseIf tag_address_parts.Count > 4 AndAlso (tag_address_parts(4).Name = "municipality" Or tag_address_parts(4).InnerText Like "*(Municipio)*") Then
                    Muni = tag_address_parts.Item(4).InnerText
                ElseIf tag_address_parts.Count > 5 AndAlso (tag_address_parts(5).Name = "municipality" Or tag_address_parts(5).InnerText Like "*(Municipio)*") Then
                    Muni = tag_address_parts.Item(5).InnerText
                Else
                    Muni = ""
                End If

                ' Vereda is the first of children 0 to 5 keyed neighborhood, hamlet, town or
                ' suburb. In the same example it is the hamlet at index 1, and it is empty when
                ' nothing matches.
                If tag_address_parts(0).Name = "neighborhood" Or tag_address_parts(0).Name = "hamlet" Or tag_address_parts(0).Name = "town" Or tag_address_parts(0).Name = "suburb" Then
                    Vereda = tag_address_parts.Item(0).InnerText
                ElseIf tag_address_parts(1).Name = "neighborhood" Or tag_address_parts(1).Name = "hamlet" Or tag_address_parts(1).Name = "town" Or tag_address_parts(1).Name = "suburb" Then
                    Vereda = tag_address_parts.Item(1).InnerText
                ElseIf tag_address_parts(2).Name = "neighborhood" Or tag_address_parts(2).Name = "hamlet" Or tag_address_parts(2).Name = "town" Or tag_address_parts(2).Name = "suburb" Then
                    Vereda = tag_address_parts.Item(2).InnerText
                ElseIf tag_address_parts(3).Name = "neighborhood" Or tag_address_parts(3).Name = "hamlet" Or tag_address_parts(3).Name = "town" Or tag_address_parts(3).Name = "suburb" Then
                    Vereda = tag_address_parts.Item(3).InnerText
                ElseIf tag_address_parts.Count > 4 AndAlso (tag_address_parts(4).Name = "neighborhood" Or tag_address_parts(4).Name = "hamlet" Or tag_address_parts(4).Name = "town" Or tag_address_parts(4).Name = "suburb") Then
                    Vereda = tag_address_parts.Item(4).InnerText
                ElseIf tag_address_parts.Count > 5 AndAlso (tag_address_parts(5).Name = "neighborhood" Or tag_address_parts(5).Name = "hamlet" Or tag_address_parts(5).Name = "town" Or tag_address_parts(5).Name = "suburb") Then
                    Vereda = tag_address_parts.Item(5).InnerText
                Else
                    Vereda = ""
                End If

                ' Writes the display name, Muni and Vereda back to the row with the same DMD_ID,
                ' escaping each text value for MySQL.
                BD.QueryUpdate(
                    "Update D set Address='" & MySqlHelper.EscapeString(tag_display_name(0).InnerText) & "', Muni='" & MySqlHelper.EscapeString(Muni) & "', DMD_TXT_NEW='" & MySqlHelper.EscapeString(Vereda) & "' Where DMD_ID=" & demandRowsToGeocode.Rows(i)("DMD_ID"))

            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf & "From: ")
            End Try
        Next
        ' Shown once after the loop, whether or not any row failed.
        MsgBox("Task completed. Review data...")
    End Sub
    ' The product and square-size codes the outlet themes compare with.
    Public Enum Product
        GASOLINE_REGU = 1
    End Enum
    Public Enum Classification
        M_BOX = 23
    End Enum

    ''' <summary>
    ''' True when the photo exists, a local or shared path through the file
    ''' system, a file: address (a local photo folder) as ExistWebPic finds it, an http address when
    ''' a HEAD request answers 200. No answer returns False.
    ''' </summary>
    Public Function Web_Exist(ByVal dir As String) As Boolean
        ' Prefixes are compared in upper case, so any casing matches. FILE: is tested first so
        ' that such addresses go to ExistWebPic instead of File.Exists.
        If dir.ToUpper.StartsWith("FILE:") Then Return ExistWebPic(dir)
        ' Anything else that does not start with HTTP, including shared paths, is checked as a
        ' file path. The HTTP prefix also covers https.
        If Not dir.ToUpper.StartsWith("HTTP") Then Return System.IO.File.Exists(dir)
        Try
            Dim request As HttpWebRequest = CType(WebRequest.Create(dir), HttpWebRequest)
            ' A HEAD request fetches only the headers, not the photo, and the 5000 ms timeout
            ' bounds the wait.
            request.Method = "HEAD"
            request.Timeout = 5000
            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                Return response.StatusCode = HttpStatusCode.OK
            End Using
        Catch ex As Exception
            ' GetResponse throws for error statuses and timeouts, so those cases end here as
            ' False.
            Return False
        End Try
    End Function

End Module
