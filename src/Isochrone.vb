' Requests a distance-based isoline around a point from the HERE routing service and returns the
' polygon's vertices as map points. Before the request, it puts a needle marker at the center on
' the shared objectsMark overlay. The JSON reply is converted to XML so that the shape nodes can
' be found by tag name.
Imports System.IO
Imports System.Xml
Imports ZALLALIA.MYBCG.NET
Imports GMap.NET.Internals
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms.Markers
Imports Newtonsoft.Json

Module Isochrone
    ''' <summary>
    ''' Lonx is passed ByRef but is only read. dist becomes the range value in distance mode.
    ''' </summary>
    Public Function Generate_Isocrone(ByVal Laty As Double, ByRef Lonx As Double, ByVal dist As Double) As List(Of GMap.NET.PointLatLng)
        Dim start As String
        Dim Lat As Double, Lon As Double
        Dim Isodist As String
        Lat = Laty
        lon = Lonx
        Isodist = dist.ToString(Globalization.CultureInfo.InvariantCulture)
        ' %3B and %2C are the encoded ";" and "," of the mode list and the start coordinate.
        start = "https://isoline.route.api.here.com/routing/7.2/calculateisoline.json?mode=" &
                    "shortest%3Bcar%3Btraffic:disabled&start=geo!" & Lat.ToString(Globalization.CultureInfo.InvariantCulture) & "%2C" & lon.ToString(Globalization.CultureInfo.InvariantCulture) & "&rangetype=distance&range=" & Isodist.ToString &
                            "&app_id=YOUR_HERE_APP_ID&app_code=YOUR_HERE_APP_CODE"
        ' The marker is placed before the request is sent, so it appears even when the request
        ' throws.
        Needle_on_Outlet(Lat, lon, "ISOCHRONE")
        Dim myReader As StreamReader
        Dim Status1 As String = vbNullString
        Dim myHttpWebRequest As System.Net.HttpWebRequest = System.Net.WebRequest.Create(start)
        Dim myHttpWebResponse As System.Net.HttpWebResponse = myHttpWebRequest.GetResponse
        myReader = New StreamReader(myHttpWebResponse.GetResponseStream)
        Dim jsonResultNoRoot = myReader.ReadToEnd
        myReader.Close()
        myHttpWebResponse.Close()
        ' As with the geocoder reply, the wrap gives the XML conversion a single root element.
        jsonResultNoRoot = "{ 'root': " & jsonResultNoRoot & "}"
        Dim doc As XmlDocument = JsonConvert.DeserializeXmlNode(jsonResultNoRoot)
        Dim root As XmlElement = doc.DocumentElement
        Dim nodes As XmlNodeList = root.GetElementsByTagName("shape")
        Dim node1 As XmlNodeList = nodes(0).ChildNodes
        Dim isoL_points As New List(Of GMap.NET.PointLatLng)

        Dim iso(2) As String
        ' Each shape node holds "lat,lng" text, so "52.5,13.4" becomes PointLatLng(52.5, 13.4).
        ' Entries whose first part is empty are skipped.
        For Each node As XmlNode In nodes
            Dim myiso As String = node.InnerText
            iso = myiso.ToString.Trim.Split(",")
            If iso(0) <> "" Then
                Dim LonL As Double = Double.Parse(iso(1), Globalization.CultureInfo.InvariantCulture)
                Dim LatL As Double = Double.Parse(iso(0), Globalization.CultureInfo.InvariantCulture)
                isoL_points.Add(New GMap.NET.PointLatLng(LatL, LonL))
            End If
        Next
        Generate_Isocrone = isoL_points
    End Function
    ''' <summary>
    ''' Loads needle.png from Logos_Dir on every call and adds it as a tooltip marker to
    ''' objectsMark. With no declared return type it returns True as an Object.
    ''' </summary>
    Function Needle_on_Outlet(ByVal mlat As Double, ByVal mlon As Double, ByVal mToolTxt As String)
        Dim bmp As Bitmap

        ' TryCast yields Nothing instead of throwing if the loaded image is not a Bitmap.
        bmp = TryCast(Bitmap.FromFile(Logos_Dir & "needle.png"), Bitmap)

        Dim marker As GMap.NET.WindowsForms.GMapMarker = New ZALLALIA.MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(mlat, mlon), bmp, True)
        marker.ToolTipText = mToolTxt
        objectsMark.Markers.Add(marker)
        Return True
    End Function
End Module
