Imports System.IO
Imports System.Net
Imports System.Windows
Imports System.Windows.Controls

Public Class MainWindow
    Inherits System.Windows.Window

    ''' <summary>
    ''' Appended as the key parameter of every Geocode request.
    ''' </summary>
    Private BingMapsKey As String

    Public Sub New()
        BingMapsKey = "YOUR_BING_MAPS_KEY"
    End Sub

    Public Function Geocode(addressQuery As String) As System.Xml.XmlDocument
        ' The address goes into the Bing Maps REST Locations path as given, without URL encoding,
        ' and the response is requested as XML.
        Dim requestUrl As String = "http://dev.virtualearth.net/REST/v1/Locations/" & addressQuery & "?o=xml&key=" & BingMapsKey
        Dim response As System.Xml.XmlDocument = GetXmlResponse(requestUrl)
        Return response
    End Function

    Private Function GetXmlResponse(requestUrl As String) As System.Xml.XmlDocument
        ' The traced URL includes BingMapsKey, so every trace listener receives it.
        System.Diagnostics.Trace.WriteLine("Request URL (XML): " & requestUrl)

        Dim request As HttpWebRequest = TryCast(WebRequest.Create(requestUrl), HttpWebRequest)
        Using response As HttpWebResponse = TryCast(request.GetResponse(), HttpWebResponse)
            ' HttpWebRequest already throws WebException for error statuses. This check also
            ' rejects any other status that is not 200 OK.
            If response.StatusCode <> HttpStatusCode.OK Then
                Throw New Exception(String.Format("Server error (HTTP {0}: {1}).", response.StatusCode, response.StatusDescription))
            End If
            Dim xmlDoc As New System.Xml.XmlDocument()
            xmlDoc.Load(response.GetResponseStream())

            Return xmlDoc
        End Using
    End Function

    Private Sub AddLabel(parent As System.Windows.Controls.Panel, labelString As String)
        Dim label As New System.Windows.Controls.Label()
        label.Content = labelString
        ' FindResource throws if no AddressStyle resource is reachable from this window.
        label.Style = CType(FindResource("AddressStyle"), Style)

        parent.Children.Add(label)
    End Sub

End Class
