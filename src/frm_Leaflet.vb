' Hosts a local Leaflet page in a WebBrowser control and drives it from the form through script
' calls. On load it reads outlets into the shared table tb, fills both combo boxes and centres the
' map. It also writes outlet markers and CR links as script files in the Webpage folder. The route
' buttons look up the chosen outlets' coordinates in tb and pass them to page functions; the last
' toolbar button sends stored CR links the same way.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Permissions

''' <summary>
''' COM visibility is needed because the form is set as ObjectForScripting, so the page's script can
''' reach its public members through window.external.
''' </summary>
<PermissionSet(SecurityAction.Demand, Name:="FullTrust")>
<System.Runtime.InteropServices.ComVisibleAttribute(True)>
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)>
Public Class frm_Leaflet
    Public _Latitudes As Single
    Public _Longitudes As Single
    Public _OUTLID As Integer

    ''' <summary>
    ''' Only stores the values in the public fields; the map is not moved here.
    ''' </summary>
    Sub ini_(ByVal lat As Single, ByVal lng As Single, ByVal OUTLN As Integer)
        _Latitudes = lat
        _Longitudes = lng
        _OUTLID = OUTLN
    End Sub

    Private path1 As String

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        WebBrowser1.ScriptErrorsSuppressed = True
        ' path1 must be set before InitializeWebBrowser, which builds the page URL from it.
        path1 = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Webpage")

        ' Add any initialization after the InitializeComponent() call.
        InitializeWebBrowser()
        WebBrowser1.ObjectForScripting = Me
        ' Script errors stay visible from here until DocumentCompleted turns suppression back on.
        WebBrowser1.ScriptErrorsSuppressed = False
    End Sub
    ''' <summary>
    ''' Filled in Load and read by the Route and Reroute buttons; rows are found by OUTL_ID.
    ''' </summary>
    Dim tb As DataTable
    Private Sub frm_Leaflet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Routing and Maps -- Leaflet"
        ' Outlets outside the active tactic take their coordinates from OUTL, and those in it from
        ' OUTL_TAC. The display name is the ID with " / name" appended, so 17 with name North
        ' gives "17 / North" and 17 with a null name gives "17".
        Dim sqlstr = " Select OUTL_ID, cast( concat(OUTL_ID,  if(OUTL_NAME is null, '', concat(' / ' ,OUTL_NAME))) as char) as name, laty_num, lonx_num  " &
  " From OUTL  Where OUTL_ID Not In (Select OUTL_ID from OUTL_TAC Where Tactic_ID=" & Active_TACTIC_ID & ") " &
" Union  select OUTL_ID, cast( concat(OUTL_ID,  if(OUTL_NAME is null, '', concat(' / ' ,OUTL_NAME))) as char) as name, laty_num, lonx_num   from OUTL_TAC Where Tactic_ID=" & Active_TACTIC_ID & "  " &
     "order by OUTL_ID  "

        tb = BD.QueryView(sqlstr)
        ' With at least one row, the map is centred on the first outlet in ID order.
        If tb.Rows.Count > 0 Then WebBrowser1.Document.InvokeScript("center_map", New Object(2) {(tb.Rows(0)("LATY_NUM")), (tb.Rows(0)("LONX_NUM").ToString), Nothing})
        FillComboBox(TS_cbo_From.ComboBox, tb, False, "")
        FillComboBox(TS_cbo_to.ComboBox, tb, False, "")

        '====Outlets===
        Dim fs = New FileStream(path1 & "\DORVANEX_Market_Data.js", FileMode.Create, FileAccess.Write)
        ' Encoding.Unicode writes UTF-16 little-endian with a byte order mark.
        Dim stw As New StreamWriter(fs, System.Text.Encoding.Unicode)
        stw.WriteLine("var addressPoints = [")
        Dim i As Integer
        For i = 0 To tb.Rows.Count - 1
            ' Each line is one array entry such as [ 40.5, -3.7, "17 / North"],; passing True
            ' makes the encoder wrap the name in quotes as well as escape it.
            stw.WriteLine("[ " & tb.Rows(i)("LATY_NUM") & ", " & tb.Rows(i)("LONX_NUM") & ", " & System.Web.HttpUtility.JavaScriptStringEncode(tb.Rows(i)("name"), True) & "],")
        Next
        stw.WriteLine("];")

        ' Closing the writer also closes the underlying FileStream, so the file is released.
        stw.Close()
        '===============================================

        '====CR Update ========
        sqlstr = " SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM  " & _
                 "FROM   (SELECT OUTL.OUTL_ID AS fromID, OUTL.LATY_NUM as lat1, OUTL.LONX_NUM as lon1, CR.TO_OUTL_ID   " & _
                        "From OUTL INNER Join CR On OUTL.OUTL_ID=CR.FR_OUTL_ID Where FR_OUTL_ID <> TO_OUTL_ID And Tactic_id = 0" & _
                        " )   AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID  "

        ' Gives one row per CR link in tactic 0, skipping links from an outlet to itself, with
        ' origin coordinates as lat1/lon1 and destination coordinates as LATY_NUM/LONX_NUM.
        Dim tb1 As DataTable = BD.QueryView(sqlstr)
        fs = New FileStream(path1 & "\DORVANEX_CR_Data.js", FileMode.Create, FileAccess.Write)
        stw = New StreamWriter(fs, System.Text.Encoding.Unicode)
        stw.WriteLine("r_points = [")
        For j = 0 To tb1.Rows.Count - 1
            ' Each entry is [origin lat, origin lon, destination lat, destination lon].
            stw.WriteLine("[ " & tb1.Rows(j)("lat1") & ", " & tb1.Rows(j)("lon1") & ", " & tb1.Rows(j)("LATY_NUM") & ", " & tb1.Rows(j)("LONX_NUM") & "],")
        Next
        stw.WriteLine("];")
        stw.Close()

    End Sub

    Private Sub InitializeWebBrowser()
        WebBrowser1.Url = New System.Uri(System.IO.Path.Combine(path1, "DORVANEX_Leaflet.html"))
        ' Makes the form reachable from page script as window.external.
        WebBrowser1.ObjectForScripting = Me
        WebBrowser1.AllowWebBrowserDrop = False
        WebBrowser1.WebBrowserShortcutsEnabled = False
        WebBrowser1.ScriptErrorsSuppressed = True
    End Sub

    Private Sub webBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        WebBrowser1.ScriptErrorsSuppressed = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub
    Private Function sendJS(ByVal JScript As String) As String
        ' Runs the text through the page's eval and returns the result as a string.
        Return Me.WebBrowser1.Document.InvokeScript("eval", New Object() {JScript}).ToString()
    End Function


    Private Sub TS_btn_Route_Click(sender As Object, e As EventArgs) Handles TS_btn_Route.Click
        ' Five slots are allocated and only four are filled, so the fifth argument passed to the
        ' page is Nothing.
        Dim cords(4) As Object
        Dim rws() As DataRow
        If TS_cbo_From.ComboBox.SelectedValue = TS_cbo_to.ComboBox.SelectedValue Then
            MsgBox("You must select different outlets for routing")
            GoTo footer
        ElseIf TS_cbo_From.ComboBox.SelectedValue Is Nothing Or TS_cbo_to.ComboBox.SelectedValue Is Nothing Then
            MsgBox("Both boxes must be selected.")
            GoTo footer
        Else
            ' Select builds a filter expression from the ID; if it matches several rows, the first
            ' is used.
            rws = tb.Select("OUTL_ID =" & TS_cbo_From.ComboBox.SelectedValue)
            Dim rws2() As DataRow = tb.Select("OUTL_ID =" & TS_cbo_to.ComboBox.SelectedValue)
            cords(0) = rws(0)("laty_num")
            cords(1) = rws(0)("lonx_num")
            cords(2) = rws2(0)("laty_num")
            cords(3) = rws2(0)("lonx_num")
            ' Arguments go in this order: origin lat, origin lon, destination lat, destination
            ' lon.
            Me.WebBrowser1.Document.InvokeScript("setLeafletDORVANEX", cords)
            WebBrowser1.ScriptErrorsSuppressed = True
        End If
footer:
    End Sub

    Private Sub TS_btn_Clear_Click(sender As Object, e As EventArgs) Handles TS_btn_Clear.Click
        Me.WebBrowser1.Document.InvokeScript("ClearRouting", New Object(2) {1, 2, Nothing})

    End Sub

    Private Sub TS_btn_reroute_Click(sender As Object, e As EventArgs) Handles TS_btn_reroute.Click
        Dim cords(4) As Object
        Dim rws() As DataRow
        If TS_cbo_From.ComboBox.SelectedValue = TS_cbo_to.ComboBox.SelectedValue Then
            MsgBox("You must select different outlets for routing")
            GoTo footer
        ElseIf TS_cbo_From.ComboBox.SelectedValue Is Nothing Or TS_cbo_to.ComboBox.SelectedValue Is Nothing Then
            MsgBox("Both boxes must be selected.")
            GoTo footer
        Else
            rws = tb.Select("OUTL_ID =" & TS_cbo_From.ComboBox.SelectedValue)
            Dim rws2() As DataRow = tb.Select("OUTL_ID =" & TS_cbo_to.ComboBox.SelectedValue)
            cords(0) = rws(0)("laty_num")
            cords(1) = rws(0)("lonx_num")
            cords(2) = rws2(0)("laty_num")
            cords(3) = rws2(0)("lonx_num")
            ' Same checks and lookup as the Route button, but the coordinates go to the page's
            ' ReRouting function instead.
            Me.WebBrowser1.Document.InvokeScript("ReRouting", cords)
        End If
footer:
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        'tactic_id	lat1	lon1	fromid	toid	lat2	lon2
        Dim rws As DataRow
        ' This local tb hides the form's field, so the outlet table used for routing is not
        ' touched. LIMIT 4 caps the query at four CR links.
        Dim tb As DataTable = BD.queryDataTable("SELECT tab1.*, EDS.OUTL_ID AS ToID, EDS.LATY_NUM, EDS.LONX_NUM  " &
                 "FROM   (SELECT OUTL.OUTL_ID AS fromID, OUTL.LATY_NUM as lat1, OUTL.LONX_NUM as lon1, CR.TO_OUTL_ID   FROM OUTL INNER JOIN CR ON OUTL.OUTL_ID=CR.FR_OUTL_ID where   FR_OUTL_ID<>TO_OUTL_ID and Tactic_id=0 " &
                        ")    AS tab1 INNER JOIN OUTL AS EDS ON EDS.OUTL_ID=tab1.TO_OUTL_ID limit 4")
        With tb
            Dim routqty As Integer = .Rows.Count
            For i = 0 To routqty - 1
                Dim route(4) As Object
                rws = .Rows(i)
                route(0) = rws("lat1")
                route(1) = rws("lon1")
                route(2) = rws("LATY_NUM")
                route(3) = rws("LONX_NUM")
                ' Each row is sent as its own ReRouting call, in query order.
                WebBrowser1.Document.InvokeScript("ReRouting", route)
            Next
        End With


    End Sub
End Class
