' Looks up points of interest around a latitude and longitude and turns the replies into
' DataTables or map markers, using the Google Places nearby search, the HERE explore service or a
' fixed Nominatim query. Each of the three table builders replaces the shared field dtPoi with a
' new table and returns it, so dtPoi holds whichever result was built last. GetPOI2 takes a
' separate, asynchronous path: it starts a request, and RequestCompleted later parses the XML and
' adds image markers to Utilities.objectsPoi.
Imports System.IO
Imports System.Net
Imports ZALLALIA.MYBCG.Classes
Imports ZALLALIA.MYBCG.NET
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Xml
Imports System.Data
Module POI_FINDER
    ''' <summary>
    ''' Shared by GetPOIgoogle, GetPOIhere and GetNominatimPOI. Each call overwrites it, and the
    ''' caller gets the same table object that stays stored here.
    ''' </summary>
    Dim dtPoi As Data.DataTable
    ''' <summary>
    ''' Picks one of four URLs from whether searchvtypes and type are empty, then downloads and
    ''' parses the XML synchronously and returns one row per result. Network, XML and
    ''' missing-element errors are not caught and reach the caller. Both strings must be non-Nothing
    ''' because Length is read on them.
    ''' </summary>
    Function GetPOIgoogle(searchvtypes As String, type As String, lat As String, lng As String, esCiudad As Boolean) As Data.DataTable

        Dim vKey As String = "YOUR_GOOGLE_API_KEY"
        ' The radius is in metres: 12500 by default and 5000 when esCiudad is True. Concatenation
        ' writes it as a plain number, for example radius=5000.
        Dim radio As Single = 12500
        If esCiudad = True Then radio = 5000
        Dim reader As XmlReader
        If searchvtypes.Length = 0 Then
            If type.Length = 0 Then
                reader = XmlReader.Create(
                  "https://maps.googleapis.com/maps/api/place/nearbysearch/xml?location=" & lat & "," & lng & "&radius=" & radio & "&sensor=false&key=" & vKey)
            Else
                ' Unlike the keyword, type is appended without escaping.
                Dim murl = "https://maps.googleapis.com/maps/api/place/nearbysearch/xml?location=" & lat & "," & lng & "&radius=" & radio & "&type=" & type & "&sensor=false&key=" & vKey
                reader = XmlReader.Create(murl)
            End If
        Else

            If type.Length = 0 Then
                If Utilities.Model = "JPCST" Then
                Else
                End If
                ' The keyword is escaped so that it forms one query value.
                Dim murl = "https://maps.googleapis.com/maps/api/place/nearbysearch/xml?location=" & lat & "," & lng & "&radius=" & radio & "&keyword=" & Uri.EscapeDataString(searchvtypes) & "&sensor=false&key=" & vKey
                reader = XmlReader.Create(murl)
            Else
                reader = XmlReader.Create(
                  "https://maps.googleapis.com/maps/api/place/nearbysearch/xml?location=" & lat & "," & lng & "&radius=" & radio & "&type=" & type & "&keyword=" & Uri.EscapeDataString(searchvtypes) & "&sensor=false&key=" & vKey)
            End If
        End If

        Dim doc = New XmlDocument
        ' Using disposes the reader, and the network stream under it, once the whole reply is in
        ' doc.
        Using reader
            doc.Load(reader)
        End Using


        ' Six columns are created, but the loop fills only four, so Photo and comments are DBNull
        ' in every row.
        dtPoi = New Data.DataTable
        dtPoi.Columns.Add("name", GetType(String))
        dtPoi.Columns.Add("vicinity", GetType(String))
        dtPoi.Columns.Add("Lat", GetType(String))
        dtPoi.Columns.Add("Lng", GetType(String))
        dtPoi.Columns.Add("Photo", GetType(String))
        dtPoi.Columns.Add("comments", GetType(String))

        Dim parentNode As XmlNodeList
        ' Only result elements directly under the PlaceSearchResponse root are read, so a reply
        ' without any result elements gives an empty table.
        parentNode = doc.SelectNodes("/PlaceSearchResponse/result")

        For Each n As XmlNode In parentNode

            Dim nrow = dtPoi.NewRow()
            ' Children are read by element name. If a result lacks name, vicinity or
            ' geometry/location, the indexer returns Nothing and InnerText throws, which ends the
            ' whole call.
            nrow("name") = n("name").InnerText
            nrow("vicinity") = n("vicinity").InnerText
            ' Column lookup on the row falls back to a case-insensitive match, so lat and lng fill
            ' Lat and Lng. The coordinates stay strings.
            nrow("lat") = n("geometry")("location")("lat").InnerText
            nrow("lng") = n("geometry")("location")("lng").InnerText
            dtPoi.Rows.Add(nrow)

        Next
        Return dtPoi
    End Function
    ''' <summary>
    ''' Runs the same kind of search against the HERE explore endpoint, with size capping the reply
    ''' at 50 places. Every failure, from download to parsing, is caught and comes back only as
    ''' Nothing, so callers must check for it.
    ''' </summary>
    Function GetPOIhere(searchvtypes As String, type As String, lat As String, lng As String, esCiudad As Boolean) As Data.DataTable
        Try

            Dim app_id As String = "YOUR_HERE_APP_ID"
            Dim app_code As String = "YOUR_HERE_APP_CODE"
            Dim radio As Single = 12500
            If esCiudad = True Then radio = 5000
            Dim mresult As String = ""
            If searchvtypes.Length = 0 Then
                If type.Length = 0 Then
                    Dim murl = "https://places.cit.api.here.com/places/v1/discover/explore?in=" & lat & "," & lng & ";r=" & radio & "&Accept=application/json&size=50&app_id=" & app_id & "&app_code=" & app_code
                    mresult = New WebClient().DownloadString(murl)
                Else
                    ' When Utilities.Model is JPCST, the caller's type is replaced by eat-drink,
                    ' so every non-empty type gives the same category.
                    If Utilities.Model = "JPCST" Then
                        type = "eat-drink"
                    Else
                    End If
                    Dim mail As New System.Net.Mail.SmtpClient() ' You can find a list of categories here: http://developer.here.com/places/documentation/categories/cat_food-drink.html
                    Dim murl = "https://places.cit.api.here.com/places/v1/discover/explore?in=" & lat & "," & lng & ";r=" & radio & "&Accept=application/json&size=50&cat=" & type & "&app_id=" & app_id & "&app_code=" & app_code
                    mresult = New WebClient().DownloadString(murl)
                End If

            Else
                ' As in the Google lookup, searchvtypes is escaped so that it forms one query value.
                Dim murl = "https://places.cit.api.here.com/places/v1/discover/explore?in=" & lat & "," & lng & ";r=" & radio & "&Accept=application/json&size=50&q=" & Uri.EscapeDataString(searchvtypes) & "&app_id=" & app_id & "&app_code=" & app_code
                mresult = New WebClient().DownloadString(murl)
            End If


            ' This table has no Photo column, so its shape differs from the Google table.
            dtPoi = New Data.DataTable
            dtPoi.Columns.Add("name", GetType(String))
            dtPoi.Columns.Add("vicinity", GetType(String))
            dtPoi.Columns.Add("Lat", GetType(String))
            dtPoi.Columns.Add("Lng", GetType(String))
            dtPoi.Columns.Add("comments", GetType(String))
            Dim jo As JObject = DirectCast(JsonConvert.DeserializeObject(mresult), JObject)

            Dim ch As List(Of JToken) = jo.Children().ToList
            ' The walk assumes that the first property inside results holds the array of places: r
            ' lists the properties of results, s(0) is that first property's value, and t holds
            ' its elements. An empty results object makes r(0) throw, and the Catch turns that
            ' into Nothing.
            Dim r As List(Of JToken) = jo("results").ToList
            Dim s As List(Of JToken) = r(0).ToList
            Dim t As List(Of JToken) = s(0).ToList
            Dim pos As List(Of JToken)
            For Each item In t
                ' position is taken as a pair with latitude first and longitude second.
                pos = item("position").ToList
                Dim nrow = dtPoi.NewRow()
                ' If a place lacks title or vicinity, the lookup returns Nothing and ToString
                ' throws, so one incomplete place discards the whole result.
                nrow("name") = NZ(item("title").ToString, "")
                nrow("vicinity") = NZ(item("vicinity").ToString, "")
                nrow("lat") = NZ(pos(0), "0")
                nrow("Lng") = NZ(pos(1), "0")
                dtPoi.Rows.Add(nrow)
            Next

            Return dtPoi
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sends one fixed request with no parameters and fills a four-column table from the XML reply.
    ''' Like the Google builder, it lets exceptions reach the caller.
    ''' </summary>
    Function GetNominatimPOI() As Data.DataTable

        Dim mdetalles = "http://nominatim.openstreetmap.org/search?q={harare}+fuel&format=xml&polygon=1&addressdetails=1"

        Dim reader As XmlReader
        reader = XmlReader.Create(mdetalles)


        Dim doc = New XmlDocument
        Using reader
            doc.Load(reader)
        End Using


        dtPoi = New Data.DataTable
        dtPoi.Columns.Add("name", GetType(String))
        dtPoi.Columns.Add("vicinity", GetType(String))
        dtPoi.Columns.Add("Lat", GetType(String))
        dtPoi.Columns.Add("Lng", GetType(String))


        Dim parentNode As XmlNodeList
        ' The path matches the searchresults root element itself, so the loop body runs at most
        ' once and reads the named children of that root.
        parentNode = doc.SelectNodes("/searchresults")

        For Each n As XmlNode In parentNode

            Dim nrow = dtPoi.NewRow()
            nrow("name") = n("name").InnerText
            nrow("vicinity") = n("vicinity").InnerText
            nrow("lat") = n("geometry")("location")("lat").InnerText
            nrow("lng") = n("geometry")("location")("lng").InnerText
            dtPoi.Rows.Add(nrow)

        Next
        Return dtPoi
    End Function
    ''' <summary>
    ''' Traces requestUrl, downloads it synchronously and parses the body. GetResponse already
    ''' throws WebException for error statuses, so this check only rejects other non-200 replies,
    ''' such as 204.
    ''' </summary>
    Private Function GetXmlResponse(ByVal requestUrl As String) As XmlDocument

        Trace.WriteLine("Request URL (XML): " + requestUrl)
        Dim request = TryCast(WebRequest.Create(requestUrl), HttpWebRequest)

        Using response As HttpWebResponse = TryCast(request.GetResponse(), HttpWebResponse)
            If response.StatusCode <> HttpStatusCode.OK Then
                Throw New Exception(String.Format("Server error (HTTP {0}: {1}).",
                        response.StatusCode,
                        response.StatusDescription))
            End If

            Dim xmlDoc As XmlDocument = New XmlDocument()
            xmlDoc.Load(response.GetResponseStream())

            Return xmlDoc
        End Using
    End Function

    ''' <summary>
    ''' Always sends type and keyword, even when they are empty, with a fixed 5000 m radius. It
    ''' returns as soon as the request starts, and RequestCompleted handles the reply later on a
    ''' thread-pool thread.
    ''' </summary>
    Public Sub GetPOI2(ByVal searchvtypes As String, type As String, lat As String, lng As String)

        Dim vKey As String = "YOUR_GOOGLE_API_KEY"
        Dim detalles = "https://maps.googleapis.com/maps/api/place/nearbysearch/xml?location=" & lat & "," & lng & "&radius=5000&type=" & type & "&keyword=" & Uri.EscapeDataString(searchvtypes) & "&sensor=false&key=" & vKey
        Dim request = TryCast(WebRequest.Create(detalles), HttpWebRequest)
        request.Timeout = 20000
        request.Method = "GET"
        request.BeginGetResponse(New AsyncCallback(AddressOf RequestCompleted), request)
    End Sub
    ''' <summary>
    ''' Receives GetPOI2's HttpWebRequest as AsyncState. A failed download or parse shows the
    ''' message and returns before any marker is added.
    ''' </summary>
    Private Sub RequestCompleted(ByVal result As IAsyncResult)
        Dim request = DirectCast(result.AsyncState, HttpWebRequest)
        Dim xmlDoc As XmlDocument = New XmlDocument()
        Try
            Using response As HttpWebResponse = DirectCast(request.EndGetResponse(result), HttpWebResponse)
                xmlDoc.Load(response.GetResponseStream())
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Return
        End Try

        Dim parentNode As XmlNodeList
        parentNode = xmlDoc.SelectNodes("/PlaceSearchResponse/result")
        Dim n, i As XmlNode
        For Each n In parentNode
            ' Name, vicinity and type are taken by child position 0, 1 and 2, not by element name,
            ' so they depend on the element order of the reply.
            Dim nombre As String = n.ChildNodes.Item(0).InnerText
            Dim vinicci As String = n.ChildNodes.Item(1).InnerText
            Dim typex As String = n.ChildNodes.Item(2).InnerText
            Dim lat As Single = 0
            Dim lng As Single = 0
            Try
                ' The geometry element is searched for at child positions 3 to 9, because its
                ' position varies with the optional elements before it. The first match wins. If
                ' none matches, the result is skipped and no marker is added. An index
                ' past the last child returns Nothing, so reading .Name throws and ends up in the
                ' Catch below.
                If n.ChildNodes.Item(3).Name = "geometry" Then
                    ' Only the location child of geometry is read. The implicit String-to-Single
                    ' conversion follows the current
                    ' culture's decimal separator.
                    For Each l In n.ChildNodes.Item(3).SelectNodes("location")
                        i = l
                        ' The first two children of location are read as latitude and longitude.
                        ' If several location nodes exist, the last one wins.
                        lat = i.ChildNodes.Item(0).InnerText
                        lng = i.ChildNodes.Item(1).InnerText
                    Next
                ElseIf n.ChildNodes.Item(4).Name = "geometry" Then
                    For Each l In n.ChildNodes.Item(4).SelectNodes("location")
                        i = l
                        lat = i.ChildNodes.Item(0).InnerText
                        lng = i.ChildNodes.Item(1).InnerText
                    Next
                ElseIf n.ChildNodes.Item(5).Name = "geometry" Then
                    For Each l In n.ChildNodes.Item(5).SelectNodes("location")
                        i = l
                        lat = i.ChildNodes.Item(0).InnerText
                        lng = i.ChildNodes.Item(1).InnerText
                    Next
                ElseIf n.ChildNodes.Item(6).Name = "geometry" Then
                    For Each l In n.ChildNodes.Item(6).SelectNodes("location")
                        i = l
                        lat = i.ChildNodes.Item(0).InnerText
                        lng = i.ChildNodes.Item(1).InnerText
                    Next
                ElseIf n.ChildNodes.Item(7).Name = "geometry" Then
                    For Each l In n.ChildNodes.Item(7).SelectNodes("location")
                        i = l
                        lat = i.ChildNodes.Item(0).InnerText
                        lng = i.ChildNodes.Item(1).InnerText
                    Next
                ElseIf n.ChildNodes.Item(8).Name = "geometry" Then
                    For Each l In n.ChildNodes.Item(8).SelectNodes("location")
                        i = l
                        lat = i.ChildNodes.Item(0).InnerText
                        lng = i.ChildNodes.Item(1).InnerText
                    Next
                ElseIf n.ChildNodes.Item(9).Name = "geometry" Then
                    For Each l In n.ChildNodes.Item(9).SelectNodes("location")
                        i = l
                        lat = i.ChildNodes.Item(0).InnerText
                        lng = i.ChildNodes.Item(1).InnerText
                    Next
                Else
                    Continue For
                End If

            Catch ex As Exception
                ' After the message the loop goes on to the next result without adding a marker.
                MsgBox(ex.Message)
                Continue For
            End Try

            ' The icon is loaded from file again for every result, so each marker gets its own
            ' Bitmap. A missing file throws here, outside the Try.
            Dim icon = TryCast(System.Drawing.Image.FromFile(Utilities.Logos_Dir + "SecondIcon.png"), System.Drawing.Bitmap)
            ' Longitude is moved east by 0.001 degrees before plotting, so a place at 31.0500 is
            ' drawn at 31.0510. Latitude is unchanged.
            Dim marker As GMapMarker = New GMapMarkerImage(New PointLatLng(lat, lng + 0.001), icon, False)
            Utilities.objectsPoi.Markers.Add(marker)

        Next
    End Sub
End Module
