''' <summary>
''' Shows a street-level panorama for one outlet in an embedded WebView2 page and lets the user step
''' between outlets by ID. ini_ sets the coordinates and outlet ID, which Load and the WebView2
''' handlers read. Load starts WebView2 initialization; when it completes, the local HTML page is
''' opened, and NavigationCompleted passes the coordinates to the page script. Prev and Next find
''' the neighbouring OUTL_ID, reload its coordinates and call the same script again without
''' reopening the page. The map and image menu items also work through page script calls.
''' </summary>
Public Class NewStreet_View
    Dim path1 As String
    Public _Latitude As Single
    Public _Longitude As Single
    ''' <summary>
    ''' Zero means no outlet, so Load skips the rating lookups and titles, and Prev and Next search
    ''' relative to 0.
    ''' </summary>
    Public _OUTLID As Integer = 0
    ''' <summary>
    ''' Set when WebView2 initialization completes; nothing in this class reads it.
    ''' </summary>
    Dim ensure As Boolean = False

    ''' <summary>
    ''' Call this before Show so that Load and NavigationCompleted see the outlet and its
    ''' coordinates.
    ''' </summary>
    Public Sub ini_(ByVal lat As Single, ByVal lng As Single, OUTLN As Integer)
        Me._Latitude = lat
        Me._Longitude = lng
        Me._OUTLID = OUTLN
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles Me.Load
        DORVANEX_SKIN.DORVANEX_background(Me, "")
        ' Only DORVANEX users see the Image menu.
        If ApplicationEmpresaUser <> "DORVANEX" Then
            CTS_Menu_Image.Visible = False
        End If

        ' This is an Async Sub, so Load goes on without waiting for it, and the page is opened
        ' from the initialization handler instead.
        InitializeCoreWebView2()
        Delay(1)

        Me.Text = "DORVANEX Streetview"

        Dim dt As DataTable = Nothing

        If Model.ToUpper = "JPCST" And Not _OUTLID = 0 Then
            dt = BD.queryDataTable("Select ACC_RATE, BUILDING_APPEARANCE_RATE, VIS_RATE, OUTL_NAME FROM OUTL Where OUTL_ID=" & _OUTLID)
            ' The title reads columns 0, 2 and 1 as Acc, Vis and B. App, which follows the SELECT
            ' order.
            Me.Text = "Streetview " & If(Model = "JPCST", "STORE:", "Outlet: ") & CStr(_OUTLID) & "   -- Acc: " & dt.Rows(0).Item(0) & "  Vis: " & dt.Rows(0).Item(2) & "  B. App: " & dt.Rows(0).Item(1)
        ElseIf Model.ToUpper = "LAGAS" And Not _OUTLID = 0 Then
            If ApplicationEmpresaUser = "DORVANEX" Then
                dt = BD.queryDataTable("Select ACCESSIBILITY_RATING, DSL_ACCESS_RATE , VISIBILITY_RATING, OUTL_NAME, Appearance_RATING FROM OUTL Where OUTL_ID=" & _OUTLID)
                If dt.Rows.Count > 0 Then
                    ' Column 4 is Appearance_RATING; column 3, the name, is skipped here.
                    TS_LBL.Text = If(Model = "JPCST", "STORE:", "Outlet: ") & CStr(_OUTLID) & "   -- Acc Gas: " & dt.Rows(0).Item(0) & "   -- Acc DSL: " & dt.Rows(0).Item(1) & "  -- Vis: " & dt.Rows(0).Item(2) & "  -- App: " & dt.Rows(0).Item(4)
                End If
            End If

            ' The name comes from the in-memory dt_OUTL table; with no match the title shows the
            ' ID only.
            Dim drI As DataRow() = dt_OUTL.Select("outl_id = " & _OUTLID & " ", "outl_id asc")
            If drI.Length > 0 Then
                If Not _OUTLID = 0 Then
                    Me.Text = "View for Outlet: " & _OUTLID & " - " & NZ(drI(0)("OUTL_NAME"), "")
                End If
            Else
                If Not _OUTLID = 0 Then
                    Me.Text = "View for Outlet: " & _OUTLID
                End If
            End If
        End If
        ' The page is loaded by CoreWebView2InitializationCompleted, whenever initialization ends.
    End Sub

    Private Sub WebView21_CoreWebView2InitializationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2InitializationCompletedEventArgs) Handles WebView21.CoreWebView2InitializationCompleted
        ensure = True
        ' The page folder is resolved next to the application's base directory.
        path1 = System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Webpage")
        Application.DoEvents()
        ' The page is opened only on success; on failure the view stays blank and
        ' NavigationCompleted never fires.
        If e.IsSuccess Then WebView21.CoreWebView2.Navigate(New Uri(System.IO.Path.Combine(path1, "DORVANEX_NEW_ST_VIEW_2.html")).ToString())
    End Sub

    ''' <summary>
    ''' Coordinates are written with the invariant culture so a decimal-comma locale still yields
    ''' two script arguments, e.g. "40.5, -3.7".
    ''' </summary>
    Private Sub WebView21_NavigationCompleted(sender As Object, e As Microsoft.Web.WebView2.Core.CoreWebView2NavigationCompletedEventArgs) Handles WebView21.NavigationCompleted
        ' Notes:
        'Here we can send parameters to the html Body!! with latitude and longitude
        WebView21.CoreWebView2.ExecuteScriptAsync("initialize_DORVANEX_PANO(" & _Latitude.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _Longitude.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
    End Sub

    ''' <summary>
    ''' Joins the arguments with commas, e.g. {1, "a", 2.5} gives "1,a,2.5"; an empty array reaches
    ''' Substring with length -1 and throws ArgumentOutOfRangeException.
    ''' </summary>
    Public Function setParameter(ByVal args() As Object) As String
        Dim s As String = ""
        For i As Integer = 0 To args.Length - 1
            s &= args(i) & ","
        Next
        s = s.Substring(0, s.Length - 1)
        Return s
    End Function

    Private Sub PrevToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrevToolStripMenuItem.Click
        ' The largest ID below the current one is the previous outlet; with none the query returns
        ' NULL, which NZ turns into 0.
        Dim idP As Integer = NZ(BD.QueryView("select Max(OUTL_ID) from OUTL Where OUTL_ID<" & _OUTLID & "  Order by OUTL_ID;").Rows(0)(0), 0)
        ' At the first outlet nothing changes.
        If idP = 0 Then Return
        _OUTLID = idP
        Dim dtO As DataTable = BD.queryDataTable("select LATY_NUM, LONX_NUM from OUTL Where OUTL_ID=" & _OUTLID & " ;")

        ' With no coordinate row the old panorama and title remain.
        If dtO.Rows.Count = 0 Then Return

        _Latitude = CSng(dtO.Rows(0)(0))
        _Longitude = CSng(dtO.Rows(0)(1))

        If Not _OUTLID = 0 Then
            Me.Text = "View for Outlet: " & _OUTLID & " - " & BD.QueryView("Select OUTL_NAME FROM OUTL Where OUTL_ID=" & _OUTLID).Rows(0)(0)
        End If
        ' Re-runs the page's initializer in place instead of navigating again.
        WebView21.CoreWebView2.ExecuteScriptAsync("initialize_DORVANEX_PANO(" & _Latitude.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _Longitude.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
    End Sub

    Private Sub NextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NextToolStripMenuItem.Click
        ' The smallest ID above the current one is the next outlet; 0 means the end of the list.
        Dim idO As Integer = NZ(BD.QueryView("select Min(OUTL_ID) from OUTL Where OUTL_ID>" & _OUTLID & " Order by OUTL_ID;").Rows(0)(0), 0)
        If idO = 0 Then Return
        _OUTLID = idO
        Dim dtO As DataTable = BD.queryDataTable("select LATY_NUM, LONX_NUM from OUTL Where OUTL_ID=" & _OUTLID & " ;")

        If dtO.Rows.Count = 0 Then Return

        _Latitude = CSng(dtO.Rows(0)(0))
        _Longitude = CSng(dtO.Rows(0)(1))
        If Not _OUTLID = 0 Then
            Me.Text = "View for Outlet: " & _OUTLID & " - " & BD.QueryView("Select OUTL_NAME FROM OUTL Where OUTL_ID=" & _OUTLID).Rows(0)(0)
        End If
        WebView21.CoreWebView2.ExecuteScriptAsync("initialize_DORVANEX_PANO(" & _Latitude.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & _Longitude.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")
    End Sub

    Private Sub ShowMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowMapToolStripMenuItem.Click
        ' hidemap takes a CSS display value: "inline" shows the map and "none" hides it.
        WebView21.CoreWebView2.ExecuteScriptAsync("hidemap(""inline"")")
    End Sub

    Private Sub HideMapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideMapToolStripMenuItem.Click
        WebView21.CoreWebView2.ExecuteScriptAsync("hidemap(""none"")")
    End Sub

    Private Async Sub InitializeCoreWebView2()
        Application.DoEvents()
        ' Creates the browser core with the default environment, which then raises
        ' CoreWebView2InitializationCompleted.
        Await WebView21.EnsureCoreWebView2Async(Nothing)
        With WebView21
            ' Optional: Disable some features

            .CoreWebView2.Settings.IsStatusBarEnabled = False
            .CoreWebView2.Settings.IsScriptEnabled = True
        End With
    End Sub

    Private Async Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' ExecuteScriptAsync returns JSON, so a string value arrives with quotes.
        Dim Value__ As String = Await WebView21.ExecuteScriptAsync("document.getElementById('nwLatHidden').value")
        MessageBox.Show(Value__)
    End Sub

    Private Async Sub ClickToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CTS_Menu_Image.Click
        Dim Value__ As String = Await WebView21.ExecuteScriptAsync("document.getElementById('nwLatHidden').value")
        ' Only the parentheses are removed; the JSON quotes stay in the value.
        Value__ = Value__.Replace("(", "").Replace(")", "")

        Dim SI As New Streetview_Image
        With SI
            ' Hands the current outlet, its coordinates and the page's hidden value to the image
            ' form.
            .iniID(_Latitude, _Longitude, _OUTLID, Value__)
            .Show()
        End With
    End Sub
End Class
