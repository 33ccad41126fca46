' Geocodes address text into latitude and longitude, then either writes the coordinates back into
' database tables or shows them as map markers. Each batch routine builds one address string per
' row of a selected DataTable and tries one or more geocoding providers. It issues an update only
' when a point comes back, so rows that fail keep their null coordinate and are picked up again on
' the next run. GetLatLon calls the Google Geocoding XML endpoint directly and returns "lat,lng"
' text, which its callers split on the comma. Markers go onto the shared objectsMark overlay.
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq
Imports ZALLALIA.MYBCG.NET
Imports GMap.NET.Internals
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms.Markers
Imports Newtonsoft.Json

Module Geocode

    ''' <summary>
    ''' Handles OUTL rows that still have no laty_num, limited by the query to one department and to
    ''' ids under 100000. It sends one Google request per row, in sequence, on the calling thread.
    ''' </summary>
    Public Sub Geo_It()
        '_____________________________
        Dim dtOut As DataTable = BD.QueryView("select OUTL_ID,OUTL_NAME,DEPARTAMENTO,MUNICIPIO,address,comments from OUTL where outl_id< 100000 and laty_num is null and departamento like 'AGUASCALIENTES' order by outl_id")
        Dim r As Integer
        For r = 0 To dtOut.Rows.Count - 1
            Dim status As GMap.NET.GeoCoderStatusCode = GMap.NET.GeoCoderStatusCode.Unknow
            Dim Add As String = dtOut.Rows(r)("address") & " , " & dtOut.Rows(r)("MUNICIPIO") & "," & dtOut.Rows(r)("departamento") & ", MEXICO"
            'update address
            Add = dtOut.Rows(r)("address") & " , " & dtOut.Rows(r)("departamento") & ", MEXICO"
            ' Only the address-plus-department form built just above reaches the provider, because
            ' the MUNICIPIO form is replaced before use.
            Dim pos As Nullable(Of GMap.NET.PointLatLng) = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(Add, status)
            If pos.HasValue = True Then
                ' A point alone is not enough here: the status must also be OK before anything is
                ' written.
                If status = GMap.NET.GeoCoderStatusCode.OK Then
                    Dim Lat As Double = pos.Value.Lat
                    Dim Lon As Double = pos.Value.Lng
                    ' Invariant culture keeps a period as the decimal separator in the SQL
                    ' literal, so 21.88 never becomes 21,88 under a comma-decimal locale.
                    BD.QueryUpdate("update OUTL set  laty_num =" & Lat.ToString(Globalization.CultureInfo.InvariantCulture) & ", lonx_num=" & Lon.ToString(Globalization.CultureInfo.InvariantCulture) & " where outl_id=" & dtOut.Rows(r)("outl_id"))
                End If
            End If
        Next
        MsgBox("Finished ...")
    End Sub
    ''' <summary>
    ''' Geocodes census rows for a single municipality that have a barrio name and no LAT. It tries
    ''' Google, then Bing, then OpenStreetMap, and reports progress on the given bar.
    ''' </summary>
    Public Sub Geo_It_Honduras(pb As ToolStripProgressBar)
        '_____________________________
        Dim sql As String
        sql = "Select D_CENSO_2013.Municipio As Municipio, D_CENSO_2013.BARRIO_COLONIA as Barrio, DEPARTAMENTO as Departamento, D_ID " &
               " From D_CENSO_2013" & " " &
                " Where BARRIO_COLONIA <>'' And" & " " &
                " LAT is null And Municipio='EL PROGRESO'"
        Dim dtOut As DataTable = BD.QueryView(sql)
        pb.Visible = True
        ' With zero rows the loop does not run and the bar is simply shown and hidden. Otherwise
        ' pb.Value climbs from 0 to Count-1.
        pb.Maximum = dtOut.Rows.Count
        pb.Minimum = 0
        Dim r As Integer
        '___________________________________________________________
        For r = 0 To dtOut.Rows.Count - 1
            Dim status As GMap.NET.GeoCoderStatusCode = GMap.NET.GeoCoderStatusCode.Unknow
            ' Builds text such as "B , M,D, Honduras" from the Barrio, Municipio and Departamento
            ' columns.
            Dim Add As String = dtOut.Rows(r)("Barrio") & " , " & dtOut.Rows(r)("MUNICIPIO") & "," & dtOut.Rows(r)("departamento") & ", Honduras"
            Dim pos As Nullable(Of GMap.NET.PointLatLng) = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoint(Add, status)
            If pos.HasValue = False Then
                ' Each fallback runs only when the previous provider gave no point. Every attempt
                ' overwrites status, so the OK check below sees the status of the last provider
                ' tried.
                pos = GMap.NET.MapProviders.GMapProviders.BingMap.GetPoint(Add, status)
            End If
            If pos.HasValue = False Then
                pos = GMap.NET.MapProviders.GMapProviders.OpenStreetMap.GetPoint(Add, status)
            End If
            If pos.HasValue = True Then
                If status = GMap.NET.GeoCoderStatusCode.OK Then
                    Dim Lat As Double = Double.Parse(CStr(pos.Value.Lat), Globalization.CultureInfo.InvariantCulture)
                    Dim Lon As Double = Double.Parse(CStr(pos.Value.Lng), Globalization.CultureInfo.InvariantCulture)
                    BD.QueryUpdate("update D_CENSO_2013 set  lat =" & Lat & ", lon=" & Lon & " where D_id=" & dtOut.Rows(r)("D_ID"))
                End If
            End If
            pb.Value = r
            ' DoEvents lets the progress bar repaint and the window respond during this long
            ' synchronous loop.
            Application.DoEvents()
        Next
        MsgBox("finished geocoding honduras census")
        pb.Visible = False
    End Sub
    ''' <summary>
    ''' Works like Geo_It_Honduras but covers every municipality and uses only the direct request in
    ''' GetLatLon.
    ''' </summary>
    Public Sub Geo_Google_Honduras(pb As ToolStripProgressBar)
        '_____________________________
        Dim sql As String
        sql = "Select D_CENSO_2013.Municipio As Municipio, D_CENSO_2013.BARRIO_COLONIA as Barrio, DEPARTAMENTO as Departamento, D_ID " &
               " From D_CENSO_2013" & " " &
                " Where BARRIO_COLONIA <>'' And" & " " &
                " LAT is null"
        Dim dtOut As DataTable = BD.QueryView(sql)
        pb.Visible = True
        pb.Maximum = dtOut.Rows.Count
        pb.Minimum = 0
        Dim r As Integer
        '___________________________________________________________
        For r = 0 To dtOut.Rows.Count - 1
            Dim Add As String = dtOut.Rows(r)("Barrio") & " , " & dtOut.Rows(r)("MUNICIPIO") & "," & dtOut.Rows(r)("departamento") & ", Honduras"
            Dim finLatLon As String = GetLatLon(Add)
            ' If() turns a Nothing result into an empty string, so Split returns a single element
            ' and the length check below skips the row.
            Dim xLatLon() As String = If(finLatLon, "").Split(",")

            ' A usable reply has at least two parts, latitude first: "15.4,-87.8" splits into
            ' "15.4" and "-87.8".
            If xLatLon.Length > 1 AndAlso Not xLatLon Is Nothing Then
                Dim Lat As Double = Double.Parse(CStr(xLatLon(0)), Globalization.CultureInfo.InvariantCulture)
                Dim Lon As Double = Double.Parse(CStr(xLatLon(1)), Globalization.CultureInfo.InvariantCulture)
                BD.QueryUpdate("update D_CENSO_2013 set  lat =" & Lat & ", lon=" & Lon & " where D_id=" & dtOut.Rows(r)("D_ID"))
            End If
            pb.Value = r
            Application.DoEvents()
        Next
        MsgBox("finished geocoding honduras census")
        pb.Visible = False

    End Sub
    ''' <summary>
    ''' Returns the first result's location as "lat,lng" text, or Nothing when the status is not OK
    ''' or the reply has no result element. GetResponse raises a WebException for error HTTP
    ''' statuses before the status check is reached.
    ''' </summary>
    Public Function GetLatLon(addr As String) As String
        ' EscapeDataString percent-encodes spaces and commas, so the whole address stays a single
        ' query parameter.
        Dim req As String = "https://maps.googleapis.com/maps/api/geocode/xml?address=" + Uri.EscapeDataString(addr) + "" + "&key=YOUR_GOOGLE_API_KEY"
        Dim urlRequest As System.Net.WebRequest = System.Net.WebRequest.Create(req)

        Using response As Net.HttpWebResponse = DirectCast(urlRequest.GetResponse(), Net.HttpWebResponse)

            If response.StatusCode = Net.HttpStatusCode.OK Then

                Dim document As XDocument = XDocument.Load(response.GetResponseStream)
                ' Element returns the first matching child, so only the first listed result is
                ' used.
                Dim result As XElement = document.Element("GeocodeResponse").Element("result")

                If result IsNot Nothing Then
                    Dim element = Class1.NZ(result.Element("geometry").Element("location"), "")
                    ' The values are copied as raw XML text with no numeric parsing; callers parse
                    ' them with the invariant culture.
                    Return element.Element("lat").Value.ToString + "," + element.Element("lng").Value.ToString
                End If

                Return Nothing  '// No result
            Else
                Return Nothing
            End If
        End Using
    End Function
    ''' <summary>
    ''' Geocodes the Address column of up to 21 sicom_2018 rows filtered by supplier and drops a
    ''' marker for every returned point. It writes the first point's coordinates to sicom_dorvanex,
    ''' matched on the row's sicom_dorvanex_id.
    ''' </summary>
    Public Sub Sicom_GetLatLon_From_Address(myMap As GMap.NET.WindowsForms.GMapControl)
        Dim dt_zero_geo As DataTable
        dt_zero_geo = BD.QueryView("select * From sicom_2018 Where sicom_2018.MAYORISTA_QUE_LE_ABASTECE Like '%EXXON%'")
        ' Clearing the shared overlay first leaves only this run's markers on the map.
        objectsMark.Markers.Clear()
        ' Each array has 15 slots, indices 0 to 14. They are cleared for every row so that values
        ' from the previous address do not carry over.
        Dim latitude(14), longitude(14) As Double
        ' Math.Min caps the last index at 20, so at most 21 rows are processed. With an empty
        ' table the bound is -1 and the loop is skipped.
        For e As Integer = 0 To Math.Min(20, dt_zero_geo.Rows.Count - 1)
            Dim address As String = dt_zero_geo.Rows(e)("Address").ToString
            Array.Clear(latitude, 0, latitude.Length)
            Array.Clear(longitude, 0, longitude.Length)
            Try
                If address.ToString.Length <> 0 Then
                    Dim status As GMap.NET.GeoCoderStatusCode = GMap.NET.GeoCoderStatusCode.Unknow
                    Dim ptStartLatLong As List(Of GMap.NET.PointLatLng) = Nothing
                    ' OpenStreetMap is tried first, and Google only when no list came back. The
                    ' status of whichever call ran last decides the branch below.
                    status = GMap.NET.MapProviders.GMapProviders.OpenStreetMap.GetPoints(address, ptStartLatLong)
                    If ptStartLatLong Is Nothing Then status = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPoints(address, ptStartLatLong)
                    If Not ptStartLatLong Is Nothing AndAlso status = GMap.NET.GeoCoderStatusCode.OK Then
                        Dim i As Integer = 0
                        For Each p In ptStartLatLong
                            Dim label As String = i
                            Dim locations As List(Of GMap.NET.Placemark) = Nothing
                            ' Reverse-geocodes each point to label its marker. The first placemark
                            ' address is used; otherwise the label stays the point's index as
                            ' text, such as "0".
                            Dim statusLoc As GMap.NET.GeoCoderStatusCode = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPlacemarks(New GMap.NET.PointLatLng(p.Lat, p.Lng), locations)
                            If statusLoc = GMap.NET.GeoCoderStatusCode.OK AndAlso Not locations Is Nothing Then
                                For Each place In locations

                                    label = place.Address
                                    Exit For

                                Next

                            End If

                            ' Only the first 15 points are stored, but points beyond that still
                            ' get markers.
                            If i < 15 Then
                                latitude(i) = p.lat
                                longitude(i) = p.lng
                            End If
                            ' Both branches build the same green marker, so the first point looks
                            ' the same as the rest.
                            If i = 0 Then
                                Dim markern As GMap.NET.WindowsForms.Markers.GMarkerGoogle
                                markern = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(New GMap.NET.PointLatLng(p.Lat, p.Lng), GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green)
                                markern.ToolTipText = label
                                objectsMark.Markers.Add(markern)
                            Else
                                Dim markern As GMap.NET.WindowsForms.Markers.GMarkerGoogle
                                markern = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(New GMap.NET.PointLatLng(p.Lat, p.Lng), GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green)
                                markern.ToolTipText = label
                                objectsMark.Markers.Add(markern)
                            End If
                            i += 1
                        Next
                        ' Only index 0 is written, so the first returned point is what the table
                        ' keeps.
                        BD.QueryUpdate("Update sicom_dorvanex set LATY_NUM=" & latitude(0) & ", LONX_NUM=" & longitude(0) & " Where sicom_dorvanex.sicom_dorvanex_id=" & dt_zero_geo.Rows(e)("sicom_dorvanex_id").ToString)
                    Else
                        ' When neither provider returned OK points, this falls back to the direct
                        ' Google request and also centers the map on its result.
                        Dim latlon As String = GetLatLon(address)
                        If latlon IsNot Nothing Then
                            Dim latlist() As String = latlon.Split(",")
                            myMap.Position = New GMap.NET.PointLatLng(latlist(0), latlist(1))
                            Dim markern As GMap.NET.WindowsForms.Markers.GMarkerGoogle
                            markern = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(New GMap.NET.PointLatLng(latlist(0), latlist(1)), GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green)
                            markern.ToolTipText = address
                            objectsMark.Markers.Add(markern)
                            latitude(0) = Double.Parse(latlist(0), Globalization.CultureInfo.InvariantCulture)
                            longitude(0) = Double.Parse(latlist(1), Globalization.CultureInfo.InvariantCulture)
                            BD.QueryUpdate("Update sicom_dorvanex set LATY_NUM=" & latitude(0) & ", LONX_NUM=" & longitude(0) & " Where sicom_dorvanex.sicom_dorvanex_id=" & dt_zero_geo.Rows(e)("sicom_dorvanex_id").ToString)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' A failure on one row is shown in a message box, and the loop continues with the
                ' next row.
                MsgBox(ex.Message)
            End Try
        Next
        MsgBox("Finished...")
    End Sub
    ''' <summary>
    ''' Asks the HERE geocoder for the search text. It returns the first DisplayPosition, or (0,0)
    ''' when the reply has no such node.
    ''' </summary>
    Public Function Geocode_with_Here(search_Add As String) As GMap.NET.PointLatLng
        Dim jdat As String = "https://geocoder.api.here.com/6.2/geocode.json?searchtext=" & Uri.EscapeDataString(search_Add) & "&app_id=YOUR_HERE_APP_ID&app_code=YOUR_HERE_APP_CODE&gen=9"
        Dim myReader As StreamReader
        Dim Status1 As String = vbNullString
        Dim myHttpWebRequest As System.Net.HttpWebRequest = System.Net.WebRequest.Create(jdat)
        Dim myHttpWebResponse As System.Net.HttpWebResponse = myHttpWebRequest.GetResponse
        myReader = New StreamReader(myHttpWebResponse.GetResponseStream)
        Dim jsonResultNoRoot = myReader.ReadToEnd
        myReader.Close()
        myHttpWebResponse.Close()
        ' Wrapping the reply under a single 'root' property gives DeserializeXmlNode one top-level
        ' element, which an XmlDocument requires.
        jsonResultNoRoot = "{ 'root': " & jsonResultNoRoot & "}"
        Dim doc As XmlDocument = JsonConvert.DeserializeXmlNode(jsonResultNoRoot)
        Dim root As XmlElement = doc.DocumentElement
        Dim nodes As XmlNodeList = root.GetElementsByTagName("DisplayPosition")
        Dim latitude As Double = 0.0
        Dim longitude As Double = 0.0
        If nodes.Count <> 0 Then
            ' Every pass reads nodes(0), so the result is the first DisplayPosition no matter how
            ' many nodes there are.
            For i As Integer = 0 To nodes.Count - 1
                ' Child order follows the JSON property order, taken here as latitude at index 0
                ' and longitude at index 1.
                longitude = Double.Parse(nodes(0).ChildNodes(1).InnerText, Globalization.CultureInfo.InvariantCulture)
                latitude = Double.Parse(nodes(0).ChildNodes(0).InnerText, Globalization.CultureInfo.InvariantCulture)
            Next
        End If
        Geocode_with_Here = New GMap.NET.PointLatLng(latitude, longitude)
    End Function
End Module
