' Hosts a local HTML page in a WebBrowser control and drives its panorama through page script,
' passing the stored latitude and longitude. Callers set the coordinates and an outlet id with
' ini_ or SetLatLong before the form loads. Load, the DocumentCompleted handler and Run_View each
' push those coordinates to setPanoramaViewDORVANEX. The next and previous menu items step the
' outlet id through the OUTL table, reload its coordinates and rerun the view, and the title
' reflects the outlet. Other menu items ask the page to show or hide its map or toggle street
' view.
Imports System.IO

Imports ZALLALIA.MISAVEL.WebControlInWinforms

Public Class FrmStreetViewGoogle
    Implements IMapControlInteractable

    Private path1 As String
    Public _Latitudes As Single
    Public _Longitudes As Single
    ''' <summary>
    ''' Zero means no outlet: Load and Run_View hide the picture menu item and skip the rates query.
    ''' </summary>
    Public _OUTLID As Integer

    Public Sub New()
        DORVANEX_SKIN.DORVANEX_background(Me, "")
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        path1 = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Webpage")

        ' Lets script in the page reach this form's public members through window.external.
        WebBrowser3.ObjectForScripting = Me
        WebBrowser3.ScriptErrorsSuppressed = False
        WebBrowser3.Location = New System.Drawing.Point(0, 0)
        WebBrowser3.MinimumSize = New System.Drawing.Size(120, 120)
        WebBrowser3.Name = "webBrowser3"
        ' Only later navigations are blocked; the initial page set on the next line still loads.
        WebBrowser3.AllowNavigation = False
        WebBrowser3.Url = New System.Uri(Path.Combine(path1, "DORVANEX_ST_VIEW.HTML"))
        WebBrowser3.WebBrowserShortcutsEnabled = False
    End Sub

    ''' <summary>
    ''' Only stores values, so it must run before the form loads; it does not refresh an open
    ''' panorama.
    ''' </summary>
    Public Sub ini_(lat As Single, lng As Single, OUTLN As Integer)
        _Latitudes = lat
        _Longitudes = lng
        _OUTLID = OUTLN
    End Sub

    Private Sub FrmStreetViewGoogle_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            AddHandler WebBrowser3.DocumentCompleted, New WebBrowserDocumentCompletedEventHandler(AddressOf webBrowser_DocumentCompleted)

            If _OUTLID = 0 Then
                GeneratePictureToolStripMenuItem.Visible = False
            End If

            ' The array has three slots (0 to 2), so the script also receives a third argument
            ' left as Nothing.
            Dim para(2) As Object
            para(0) = _Latitudes
            para(1) = _Longitudes
            Dim resultado As Object
            ' The guard skips the call while no document exists yet; DocumentCompleted repeats it.
            If WebBrowser3.Document IsNot Nothing Then resultado = WebBrowser3.Document.InvokeScript("setPanoramaViewDORVANEX", para)
            ' And does not short-circuit, but both sides are cheap; Rows(0) throws when the outlet
            ' has no row, which the Catch turns into a message box.
            If Model = "JPCST" And _OUTLID <> 0 Then
                Dim dt As DataTable = BD.queryDataTable("Select ACC_RATE, BUILDING_APPEARANCE_RATE, VIS_RATE FROM OUTL Where OUTL_ID=" & _OUTLID)
                ' Columns are read out of query order: item 0 is ACC_RATE, item 2 is VIS_RATE,
                ' item 1 is BUILDING_APPEARANCE_RATE.
                Me.Text = "Streetview " + If(Model = "JPCST", "STORE:", "Outlet: ") & _OUTLID & "   -- Acc: " & dt.Rows(0).Item(0) & "  Vis: " & dt.Rows(0).Item(2) & "  B. App: " & dt.Rows(0).Item(1)
            Else
                Me.Text = "Streetview for Outlet: " & _OUTLID
            End If
            Dim para2(1) As Object
            ' The value "inline" shows the map, which matches the toggle label set to HIDE below.
            para2(0) = "inline"
            If WebBrowser3.Document IsNot Nothing Then resultado = WebBrowser3.Document.InvokeScript("hidemap", para2)
            TS_MENU_TOGGLE.Text = "HIDE"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Run_View()
        Try
            ' Unlike Load, this has no Nothing check on Document, so a missing page ends in the
            ' Catch.
            GeneratePictureToolStripMenuItem.Visible = (_OUTLID <> 0)

            Dim para(2) As Object
            para(0) = _Latitudes
            para(1) = _Longitudes
            Dim fresultade As Object
            fresultade = WebBrowser3.Document.InvokeScript("setPanoramaViewDORVANEX", para)

            If Model = "JPCST" And _OUTLID <> 0 Then
                Dim dt As DataTable = BD.queryDataTable("Select ACC_RATE, BUILDING_APPEARANCE_RATE, VIS_RATE FROM OUTL Where OUTL_ID=" & _OUTLID)
                Me.Text = "Streetview " + If(Model = "JPCST", "STORE:", "Outlet: ") & _OUTLID & "   -- Acc: " & dt.Rows(0).Item(0) & "  Vis: " & dt.Rows(0).Item(2) & "  B. App: " & dt.Rows(0).Item(1)
            Else
                Me.Text = "Streetview for Outlet: " & _OUTLID
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Function CallJS(script As String) As Object
        ' Runs arbitrary script text through the page's eval function and returns whatever it
        ' yields.
        Return WebBrowser3.Document.InvokeScript("eval", New String() {script})
    End Function

    ''' <summary>
    ''' Repeats the setPanoramaViewDORVANEX call once the page has finished loading, in case Load
    ''' ran before the page script was ready.
    ''' </summary>
    Private Sub webBrowser_DocumentCompleted(sender As Object,
       e As WebBrowserDocumentCompletedEventArgs)
        Dim para(2) As Object
        para(0) = _Latitudes
        para(1) = _Longitudes
        Dim resultado As Object
        resultado = WebBrowser3.Document.InvokeScript("setPanoramaViewDORVANEX", para)

        ' Script errors are reported until the first page completes and are suppressed afterwards.
        WebBrowser3.ScriptErrorsSuppressed = True
    End Sub

    ''' <summary>
    ''' Stores coordinates only; the panorama changes at the next load, document completion or
    ''' outlet step.
    ''' </summary>
    Public Sub SetLatLong(ByVal lat As Single, ByVal lng As Single) Implements IMapControlInteractable.SetLatLong
        _Latitudes = lat
        _Longitudes = lng
    End Sub

    Public Sub SetimageDate(date1 As String)
        TS_TXT_DATE.Text = " View Date: " & date1
    End Sub

    Private Sub frmStreetViewGoogle_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WebBrowser3.Dispose()
        WebBrowser3 = Nothing
    End Sub

    Private Sub GeneratePictureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GeneratePictureToolStripMenuItem.Click
        ' Each click opens a new image form seeded with the current coordinates and outlet id.
        Dim generatepcitureform As New Streetview_Image()
        With generatepcitureform
            .iniID(_Latitudes, _Longitudes, _OUTLID, "")
            .Show()
        End With
    End Sub

    Private Sub TS_MI_NEXT_Click(sender As Object, e As EventArgs) Handles TS_MI_NEXT.Click
        'Retrieves the next outlet id from OUTL.
        Dim nextId As Integer = NZ(BD.QueryView("select Min(OUTL_ID) from OUTL Where OUTL_ID>" & _OUTLID & " Order by OUTL_ID;").Rows(0).Item(0), 0)
        ' NZ turns the null MIN into 0 when no higher id exists; with ids 5, 8, 12 and current 12,
        ' this exits with nothing changed.
        If nextId = 0 Then Exit Sub
        _OUTLID = nextId

        Dim dt As DataTable = BD.queryDataTable("select LATY_NUM, LONX_NUM from OUTL Where OUTL_ID=" & _OUTLID & " ;")
        _Latitudes = dt.Rows(0).Item(0)
        _Longitudes = dt.Rows(0).Item(1)
        Run_View()
    End Sub

    Private Sub TS_MI_PREV_Click(sender As Object, e As EventArgs) Handles TS_MI_PREV.Click
        'Retrieves the previous outlet id from OUTL.
        Dim prevId As Integer = NZ(BD.QueryView("select Max(OUTL_ID) from OUTL Where OUTL_ID<" & _OUTLID & "  Order by OUTL_ID;").Rows(0).Item(0), 0)
        ' Mirrors the next step; from the lowest id MAX is null, becomes 0 and the view stays put.
        If prevId = 0 Then Exit Sub
        _OUTLID = prevId
        Dim dt As DataTable = BD.queryDataTable("select LATY_NUM, LONX_NUM from OUTL Where OUTL_ID=" & _OUTLID & " ;")
        _Latitudes = dt.Rows(0).Item(0)
        _Longitudes = dt.Rows(0).Item(1)
        Run_View()
    End Sub

    Private Sub ts_toglle(sender As Object, e As EventArgs) Handles TS_MENU_TOGGLE.Click
        Dim resultado As Object


        Dim para(1) As Object

        ' The label text holds the state: "none" hides the map and "inline" shows it, and the
        ' label flips each click.
        If TS_MENU_TOGGLE.Text = "HIDE" Then
            para(0) = "none"
            TS_MENU_TOGGLE.Text = "SHOW"
        Else
            para(0) = "inline"
            TS_MENU_TOGGLE.Text = "HIDE"
        End If

        resultado = WebBrowser3.Document.InvokeScript("hidemap", para)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        WebBrowser3.Document.InvokeScript("toggleStreetView")
    End Sub
End Class
