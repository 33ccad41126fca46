' Opened from the main form's Location Info tool and the survey form: iniID(lat, lng)
' shows the point, the ten nearest outlets of OUTL with their distance (Distance1), and a link
' that opens the point on openstreetmap.org.
Public Class frm_OSM_Map_info
    Private _lat, _lng As Double

    Public Sub iniID(ByVal lat As Double, ByVal lng As Double)
        _lat = lat
        _lng = lng
        Dim inv = Globalization.CultureInfo.InvariantCulture
        lblPoint.Text = "Lat " & lat.ToString("0.000000", inv) & "   Lng " & lng.ToString("0.000000", inv)
        Try
            Dim tb As DataTable = BD.QueryView("Select OUTL_ID, OUTL_NAME, LATY_NUM, LONX_NUM From OUTL")
            Dim near As New List(Of Tuple(Of Double, String, String))
            For Each r As DataRow In tb.Rows
                near.Add(Tuple.Create(Distance1(_lng, _lat, CDbl(Class1.NZ(r("LONX_NUM"), 0)), CDbl(Class1.NZ(r("LATY_NUM"), 0))), CStr(r("OUTL_ID")), CStr(Class1.NZ(r("OUTL_NAME"), ""))))
            Next
            For Each n In near.OrderBy(Function(x) x.Item1).Take(10)
                lvNear.Items.Add(New ListViewItem(New String() {n.Item2, n.Item3, n.Item1.ToString("0.00")}))
            Next
        Catch ex As Exception
            lvNear.Items.Add(New ListViewItem(New String() {"", ex.Message, ""}))
        End Try
    End Sub

    Private Sub lnkOSM_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOSM.LinkClicked
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Process.Start("https://www.openstreetmap.org/?mlat=" & _lat.ToString(inv) & "&mlon=" & _lng.ToString(inv) & "#map=17/" & _lat.ToString(inv) & "/" & _lng.ToString(inv))
    End Sub
End Class
