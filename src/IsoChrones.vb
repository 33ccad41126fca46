' Fetches an isoline for a start point and distance from a routing web service and reads the reply
' as plain text. It takes the comma-separated numbers between the second '[' and the next ']' as
' points. ConvexHullDORVANEX.chainHull_2D turns those points into a hull, which is added as a
' translucent polygon to the shared Utilities.polygons overlay. FunctionComparer lets a Comparison
' delegate be used where an IComparer is needed.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Newtonsoft.Json
Imports System.Globalization
Imports System.Net
Imports System.IO
Imports System.Text

Public Class IsoChrones
    Private url As String = ""

    Sub Calc_ISO_DIST(ByVal laty_num As Single, ByVal lonx_num As Single, ByVal Distance As Single)
        Try
            ' Coordinates use the invariant culture so the decimal separator is a dot whatever the
            ' machine's locale; Distance is multiplied by 1000, so 2.5 is sent as 2500.
            url = "https://route.st.nlp.nokia.com/routing/6.2/calculateisoline.json?mode=fastest;car;traffic:disabled&start=" & laty_num.ToString(CultureInfo.InvariantCulture) & "," & lonx_num.ToString(CultureInfo.InvariantCulture) & "%20&distance=" & (Distance * 1000).ToString(CultureInfo.InvariantCulture) & "&app_id=YOUR_APP_ID&app_code=YOUR_APP_CODE"

            Dim request As HttpWebRequest = TryCast(WebRequest.Create(url), HttpWebRequest)
            Dim response As HttpWebResponse = TryCast(request.GetResponse(), HttpWebResponse)
            Dim receiveStream As Stream = response.GetResponseStream()
            Dim encode As Encoding = System.Text.Encoding.GetEncoding("utf-8")
            Dim sr As New StreamReader(receiveStream, encode)
            Dim str As String = ""
            ' The Finally closes the reader and the response even if reading fails; the exception
            ' then reaches the outer Catch and is shown in a message box.
            Try
            Console.WriteLine(vbLf & vbCr & "Response stream received")
            Dim read(256) As [Char]
            ' Read 256 charcters at a time.
            Dim count As Integer = sr.Read(read, 0, 256)
            Console.WriteLine("HTML..." & vbLf & vbCr)
            While count > 0
                Dim tempString As New [String](read, 0, count)
                str = str + tempString
                Console.Write(tempString)
                count = sr.Read(read, 0, 256)
            End While

            Console.WriteLine("")
            Finally
            ' Release the resources of stream object.
            sr.Close()
            ' Release the resources of response object.
            response.Close()
            End Try
            Dim str2 As String()
            str2 = str.Trim().Split(New [Char]() {"["c})
            Dim str3 As String()


            ' For text "x[y[1,2,3,4]z", the split on '[' gives "x", "y" and "1,2,3,4]z", and
            ' splitting index 2 on ']' leaves "1,2,3,4"; fewer than two '[' throws and ends in the
            ' message box.
            str3 = str2(2).Trim().Split(New [Char]() {"]"c})
            str3(0) = str3(0).Replace("""", "")
            Dim str4 As String()
            str4 = str3(0).Trim().Split(New [Char]() {","c})
            Dim myll As New List(Of PointLatLng)
            ' Numbers are taken in pairs, the first becoming the point's Lat and the second its
            ' Lng; an odd count makes str4(i + 1) throw.
            For i As Integer = 0 To str4.Length - 1 Step 2
                Dim lon As Double = Double.Parse(str4(i), CultureInfo.InvariantCulture)
                Dim lat As Double = Double.Parse(str4(i + 1).Replace("""", ""), CultureInfo.InvariantCulture)
                myll.Add(New PointLatLng(lon, lat))
            Next

            Dim ll As New List(Of PointLatLng)

            Dim gethull As New ConvexHullDORVANEX
            ' chainHull_2D sorts myll in place and fills ll with the hull vertices, trimming ll to
            ' the count it returns, so that count is not needed here.
            gethull.chainHull_2D(myll, myll.Count, ll)


            ' Create the polygon overlay and set color and define if solid or border.
            Dim Polygon As New GMap.NET.WindowsForms.GMapPolygon(ll, "polygon")
            Polygon.Fill = New Drawing.SolidBrush(Color.FromArgb(50, Color.Aquamarine))
            Polygon.Name = "My boundary"

            ' Create marker link (border)
            Polygon.Stroke = New Pen(Color.Brown, 3)

            Polygon.Tag = "Isochrone"


            ' Add generated polygons (overlay).
            Utilities.polygons.Polygons.Add(Polygon)

        Catch exh As System.Exception
            MsgBox(exh.Message)
        End Try

    End Sub
End Class

''' <summary>
''' Wraps a Comparison(Of T) so it can be passed wherever an IComparer(Of T) is required, such as
''' List.Sort; Compare only forwards to the delegate.
''' </summary>
Class FunctionComparer(Of T)
    Implements IComparer(Of T)

    Private ReadOnly m_Func As Comparison(Of T)

    Public Sub New(Func As Comparison(Of T))
        m_Func = Func
    End Sub

    Public Function Compare(x As T, y As T) As Integer _
           Implements IComparer(Of T).Compare
        Return m_Func.Invoke(x, y)
    End Function
End Class
