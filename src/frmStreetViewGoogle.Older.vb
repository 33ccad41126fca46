' Hosts a WebBrowser that loads a local HTML page from the Webpage folder under the application
' base directory and drives it by calling the page's script functions with the current latitude
' and longitude. The page can call back into the form's public members because the form is its
' scripting object. Callers store coordinates and an outlet ID with ini_ before the form loads.
' Load then adds the browser and runs Run_View, which sends the coordinates to the page and builds
' the title. Next and Prev step through OUTL rows by ID, reload their coordinates and run Run_View
' again, all sharing the three public fields.
Imports System.Windows.Forms
''' <summary>
''' Required because the form is assigned to ObjectForScripting, which throws unless the object is
''' COM-visible.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)> _
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Public Class frmStreetViewGoogle
    Implements MISAVEL.WebControlInWinforms.IMapControlInteractable
    Private path1 As String
    Public webBrowser1 As WebBrowser
    Public _Latitudes As Single
    Public _Longitudes As Single
    Public _OUTLID As Integer


    Public Sub New()

        Try
            webBrowser1 = New WebBrowser
            InitializeComponent()
            webBrowser1.ScriptErrorsSuppressed = True
            path1 = System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "Webpage")
            webBrowser1.ObjectForScripting = Me
            webBrowser1.ScriptErrorsSuppressed = True
            webBrowser1.Location = New System.Drawing.Point(0, 0)
            webBrowser1.MinimumSize = New System.Drawing.Size(120, 120)
            webBrowser1.Name = "webBrowser"
            webBrowser1.TabIndex = 39
            webBrowser1.AllowNavigation = False 'Security remove 
            ' Navigation starts here, so the document may not be ready when Load runs; that is why
            ' later calls check Document or wait for DocumentCompleted.
            webBrowser1.Url = New System.Uri(System.IO.Path.Combine(path1, "DORVANEX_ST_VIEW.HTML"))
            webBrowser1.WebBrowserShortcutsEnabled = False
            webBrowser1.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                        Or System.Windows.Forms.AnchorStyles.Left) _
                        Or System.Windows.Forms.AnchorStyles.Right)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Must be called before the form loads, since Load reads these fields. An ID of 0 hides
    ''' Generate Picture and skips the rating query.
    ''' </summary>
    Public Sub ini_(ByVal lat As Single, ByVal lng As Single, ByVal OUTLN As Integer)
        _Latitudes = lat
        _Longitudes = lng
        _OUTLID = OUTLN
    End Sub

    Private Sub frmStreetViewGoogle_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Me.Controls.Add(webBrowser1)
            ' Starts at the form's size; the anchors set in the constructor keep it resized
            ' afterwards.
            webBrowser1.Size = New System.Drawing.Size(Me.Width, Me.Height)
            AddHandler webBrowser1.DocumentCompleted, AddressOf webBrowser_DocumentCompleted
            Run_View()
            ' Sends "inline" to hidemap so the map is shown, matching the HIDE label set next.
            If webBrowser1.Document IsNot Nothing Then webBrowser1.Document.InvokeScript("hidemap", New Object() {"inline", Nothing})
            TS_MENU_TOGGLE.Text = "HIDE"


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Run_View()
        Dim dt As DataTable
        Try
            GeneratePictureToolStripMenuItem.Visible = (_OUTLID <> 0)
            If webBrowser1.Document IsNot Nothing Then webBrowser1.Document.InvokeScript("setPanoramaViewDORVANEX", New Object() {_Latitudes, _Longitudes, Nothing})
            ' Inside this branch the inline If always yields "STORE:", e.g. ID 42 gives
            ' "Streetview STORE:42   -- Acc: …". Column 0 shows as Acc, 2 as Vis, 1 as B. App; a
            ' missing row throws and ends up in the message box.
            If Model = "JPCST" And _OUTLID <> 0 Then
                dt = BD.queryDataTable("Select ACC_RATE, BUILDING_APPEARANCE_RATE, VIS_RATE FROM OUTL Where OUTL_ID=" & _OUTLID)
                Me.Text = "Streetview " & If(Model = "JPCST", "STORE:", "Outlet: ") & _OUTLID & "   -- Acc: " & dt.Rows(0)(0) & "  Vis: " & dt.Rows(0)(2) & "  B. App: " & dt.Rows(0)(1)
            Else
                Me.Text = "Streetview for Outlet: " & _OUTLID
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Passes the text to the page's eval; throws if Document is Nothing.
    ''' </summary>
    Private Function CallJS(ByVal script As String) As Object
        Return Me.webBrowser1.Document.InvokeScript("eval", New String() {script})
    End Function
    ''' <summary>
    ''' Resends the coordinates once the page has loaded, covering the case where Run_View ran
    ''' before the document existed; it fires after each completed load.
    ''' </summary>
    Private Sub webBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)

        webBrowser1.Document.InvokeScript("setPanoramaViewDORVANEX", New Object() {_Latitudes, _Longitudes, Nothing})
        webBrowser1.ScriptErrorsSuppressed = True
    End Sub

    ''' <summary>
    ''' Only stores values; the view changes on the next Run_View or DocumentCompleted.
    ''' </summary>
    Public Sub SetLatLong(ByVal lat As Single, ByVal lng As Single)

        _Latitudes = lat
        _Longitudes = lng

    End Sub


    ''' <summary>
    ''' Public, so page script can reach it through the scripting object.
    ''' </summary>
    Public Sub SetimageDate(ByVal date1 As String)

        TS_TXT_DATE.Text = " View Date: " & date1

    End Sub

    ''' <summary>
    ''' After this, webBrowser1 is Nothing, so no handler may touch it later.
    ''' </summary>
    Private Sub frmStreetViewGoogle_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        webBrowser1.Dispose()
        webBrowser1 = Nothing
    End Sub

    Private Sub GeneratePictureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GeneratePictureToolStripMenuItem.Click
        With New Streetview_Image
            .iniID(_Latitudes, _Longitudes, _OUTLID, 100)
            .Show()
        End With
    End Sub

    Private Sub TS_MI_NEXT_Click(sender As Object, e As EventArgs) Handles TS_MI_NEXT.Click
        Dim dt As DataTable

        ' The smallest ID above the current one is the next row. With IDs 5, 9, 12 and current 9
        ' this gives 12; from 12 the result is null, NZ turns it into 0 and nothing changes.
        Dim nextId As Integer = NZ(BD.QueryView("select Min(OUTL_ID) from OUTL Where OUTL_ID>" & _OUTLID & " Order by OUTL_ID;").Rows(0)(0), 0)
        If nextId = 0 Then Exit Sub
        _OUTLID = nextId
        dt = BD.queryDataTable("select LATY_NUM, LONX_NUM from OUTL Where OUTL_ID=" & _OUTLID & " ;")
        _Latitudes = dt.Rows(0)(0)
        _Longitudes = dt.Rows(0)(1)
        Run_View()
    End Sub

    Private Sub TS_MI_PREV_Click(sender As Object, e As EventArgs) Handles TS_MI_PREV.Click
        Dim dt As DataTable

        ' The largest ID below the current one is the previous row, with the same null-to-0 stop.
        Dim prevId As Integer = NZ(BD.QueryView("select Max(OUTL_ID) from OUTL Where OUTL_ID<" & _OUTLID & "  Order by OUTL_ID;").Rows(0)(0), 0)
        If prevId = 0 Then Exit Sub
        _OUTLID = prevId
        dt = BD.queryDataTable("select LATY_NUM, LONX_NUM from OUTL Where OUTL_ID=" & _OUTLID & " ;")
        _Latitudes = dt.Rows(0)(0)
        _Longitudes = dt.Rows(0)(1)
        Run_View()
    End Sub

    Private Sub ts_toglle(sender As Object, e As EventArgs) Handles TS_MENU_TOGGLE.Click
        ' Two slots; the second stays Nothing, matching the argument list used in Load.
        Dim js(1) As Object
        ' The label holds the state: "HIDE" means the map is visible, so a click sends "none".
        If TS_MENU_TOGGLE.Text = "HIDE" Then
            js(0) = "none"
            TS_MENU_TOGGLE.Text = "SHOW"
        Else
            js(0) = "inline"
            TS_MENU_TOGGLE.Text = "HIDE"
        End If
        webBrowser1.Document.InvokeScript("hidemap", js)

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        webBrowser1.Document.InvokeScript("toggleStreetView")
    End Sub
End Class
