' Hosts an HTML street-view page in a WebBrowser, passes it latitude and longitude, and steps
' through outlets by id. The constructor builds the page path and loads the page, and it exposes
' the form as ObjectForScripting so the page can call the public SetimageDate and SetLatLong.
' Callers set the position with ini_ before showing the form. Load adds the browser and runs
' Run_View, and DocumentCompleted sends the coordinates again once the page has finished loading.
' The next and previous buttons look up the neighbouring outlet id, load its coordinates and run
' Run_View again.
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Syncfusion.Windows.Forms
Imports System.IO '<==== Very important for Path stuff below
Imports System.Security.Cryptography
Imports ZALLALIA.MISAVEL
Imports Newtonsoft.Json.Linq

<ComVisible(True)> _
<ClassInterface(ClassInterfaceType.None)> _
<System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")>
Public Class frmStreetViewDORVANEX
    Inherits MetroForm
    Implements ZALLALIA.MISAVEL.WebControlInWinforms.IMapControlInteractable

    ''' <summary>
    ''' Folder that holds the web page, under the application base directory.
    ''' </summary>
    Private path1 As String
    'Declare my form variables
    'IMPORTANT: The webBrowser1 variable MUST BE PUBLIC or google map throws very strange ERROR 
    Public webBrowser1 As New WebBrowser

    ''' <summary>
    ''' Coordinates passed to the page script; SetLatLong and the next and previous buttons
    ''' overwrite them.
    ''' </summary>
    Public _Latitudes As Single
    Public _Longitudes As Single
    Public _OUTLID As Integer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        webBrowser1.ScriptErrorsSuppressed = True
        ' Must be set before InitializeWebBrowser, which builds the page URL from it.
        path1 = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Webpage")
        'initialize the custom browser control
        InitializeWebBrowser()

        'IMPORTANT : set the webBrowser1 ObjectForScripting 
        'property value to this instance to make acessible 
        'to Javascript
        webBrowser1.ObjectForScripting = Me
        ' Runs after InitializeWebBrowser set this to False, so script errors end up suppressed.
        webBrowser1.ScriptErrorsSuppressed = True

    End Sub
    Private Sub InitializeWebBrowser()
        'load the street view page from the configured path
        webBrowser1.Url = New Uri(IO.Path.Combine(path1, "DORVANEX_ST_VIEW.HTML"))
        'again set the ObjectForScripting
        webBrowser1.ObjectForScripting = Me
        'disable any Dropping of content
        webBrowser1.AllowWebBrowserDrop = False
        'disable any shortcuts
        webBrowser1.WebBrowserShortcutsEnabled = False
        'enable any scripting errors
        webBrowser1.ScriptErrorsSuppressed = False
        webBrowser1.Refresh()
    End Sub
    ''' <summary>
    ''' Only stores the values and does not touch the page, so call it before Show so that Load's
    ''' Run_View uses them.
    ''' </summary>
    Public Sub ini_(ByVal lat As Single, ByVal lng As Single, ByVal OUTLN As Integer)
        _Latitudes = lat
        _Longitudes = lng
        _OUTLID = OUTLN
    End Sub

    Private Sub frmStreetViewGoogle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DORVANEX_SKIN.DORVANEX_background(Me, "")
        'Set up the Google Map within a web browser control
        webBrowser1.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right
        webBrowser1.Location = New System.Drawing.Point(0, 0)
        webBrowser1.MinimumSize = New System.Drawing.Size(120, 120)
        webBrowser1.Name = "webBrowser"
        webBrowser1.ScrollBarsEnabled = False
        webBrowser1.Size = New System.Drawing.Size(Me.Width, Me.Height)
        webBrowser1.TabIndex = 39
        webBrowser1.ScrollBarsEnabled = False
        ' Overrides the earlier Size. For an 800x600 form this gives 760x484.
        webBrowser1.Size = New System.Drawing.Size(Me.Width - 40, Me.Height - 56 - 40 - 20)
        webBrowser1.TabIndex = 39

        webBrowser1.AllowNavigation = False
        Me.Controls.Add(webBrowser1)
        ' Registered here so that each finished page load receives the current coordinates.
        AddHandler webBrowser1.DocumentCompleted, AddressOf webBrowser_DocumentCompleted

        Run_View()

    End Sub
    Private Sub Run_View()
        ' The image button appears only for a real outlet id.
        GetImage.Visible = (_OUTLID <> 0)
        'invoke javascript function here
        Dim args(2) As Object
        args(0) = _Latitudes
        args(1) = _Longitudes
        ' At Load the page may not be ready yet, and DocumentCompleted covers that case.
        If webBrowser1.Document IsNot Nothing Then webBrowser1.Document.InvokeScript("setPanoramaViewDORVANEX", args)
        Dim dt As DataTable = Nothing
        ' JPCST model: the title shows the ratings. Column 0 is ACC_RATE, 2 is VIS_RATE and 1 is
        ' BUILDING_APPEARANCE_RATE. Inside this branch the If always yields "STORE:".
        If Utilities.Model = "JPCST" And _OUTLID <> 0 Then
            dt = BD.queryDataTable("Select ACC_RATE, BUILDING_APPEARANCE_RATE, VIS_RATE, OUTL_NAME FROM OUTL Where OUTL_ID=" & _OUTLID)
            Me.Text = "Streetview " & If(Utilities.Model = "JPCST", "STORE:", "Outlet: ") & _OUTLID & "   -- Acc: " & dt.Rows(0)(0) & "  Vis: " & dt.Rows(0)(2) & "  B. App: " & dt.Rows(0)(1)

        Else

            If _OUTLID <> 0 Then

                ' Other models: the title shows the outlet name, which assumes the id exists in
                ' OUTL.
                Me.Text = "View for Outlet: " & _OUTLID & " - " & BD.QueryView("Select OUTL_NAME FROM OUTL Where OUTL_ID=" & _OUTLID).Rows(0)(0)

            End If

        End If

    End Sub
    ''' <summary>
    ''' Runs any script text through the page's eval.
    ''' </summary>
    Private Function CallJS(ByVal script As String) As Object
        Return webBrowser1.Document.InvokeScript("eval", New String() {script})
    End Function

    ''' <summary>
    ''' Runs after each document finishes loading and sends the current coordinates again.
    ''' </summary>
    Private Sub webBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        'invoke javascript function here
        Dim args(2) As Object
        args(0) = _Latitudes
        args(1) = _Longitudes
        webBrowser1.Document.InvokeScript("setPanoramaViewDORVANEX", args)
        webBrowser1.ScriptErrorsSuppressed = True

    End Sub

    ''' <summary>
    ''' Appends to the title, so repeated calls add repeated suffixes.
    ''' </summary>
    Public Sub SetimageDate(ByVal date1 As String)
        Me.Text += " -- Taken:" + date1
    End Sub
    ''' <summary>
    ''' Only updates the fields; the view does not move until the page or Run_View uses them.
    ''' </summary>
    Public Sub SetLatLong(ByVal lat As Single, lng As Single) Implements ZALLALIA.MISAVEL.WebControlInWinforms.IMapControlInteractable.SetLatLong
        _Latitudes = lat
        _Longitudes = lng
    End Sub

    Private Sub frmStreetViewGoogle_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'On Form close event, dispose the web browser control 
        webBrowser1.Dispose()
        webBrowser1 = Nothing

    End Sub

    ''' <summary>
    ''' Opens an image window for the current coordinates and outlet.
    ''' </summary>
    Private Sub getimage_Click(sender As Object, e As EventArgs) Handles GetImage.Click
        With New Streetview_Image
            .iniID(_Latitudes, _Longitudes, _OUTLID, "")
            .Show()
        End With
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_next.Click
        ' Takes the smallest id above the current one. With ids 5, 8 and 12, id 8 gives 12. At 12
        ' the Min is null, NZ turns it into 0, and nothing changes.
        Dim nextID As Integer = Class1.NZ(BD.QueryView("select Min(OUTL_ID) from OUTL Where OUTL_ID>" & _OUTLID & " Order by OUTL_ID;").Rows(0)(0), 0)
        If nextID = 0 Then Exit Sub
        _OUTLID = nextID
        Dim dt As DataTable = BD.queryDataTable("select LATY_NUM, LONX_NUM from OUTL Where OUTL_ID=" & _OUTLID & " ;")
        ' Database values are converted to Single on assignment.
        _Latitudes = dt.Rows(0)(0)
        _Longitudes = dt.Rows(0)(1)
        Run_View()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_Prev.Click
        ' Mirror of next: the largest id below the current one, and 0 at the first id.
        Dim prevID As Integer = Class1.NZ(BD.QueryView("select Max(OUTL_ID) from OUTL Where OUTL_ID<" & _OUTLID & "  Order by OUTL_ID;").Rows(0)(0), 0)
        If prevID = 0 Then Exit Sub
        _OUTLID = prevID
        Dim dt As DataTable = BD.queryDataTable("select LATY_NUM, LONX_NUM from OUTL Where OUTL_ID=" & _OUTLID & " ;")
        _Latitudes = dt.Rows(0)(0)
        _Longitudes = dt.Rows(0)(1)
        Run_View()
    End Sub
    ''' <summary>
    ''' The button text holds the toggle state. args(0) carries the CSS display value sent to
    ''' hidemap.
    ''' </summary>
    Private Sub ts_toglle(sender As Object, e As EventArgs) Handles TS_btn_TOGGLE.Click
        Dim args(1) As Object
        If TS_btn_TOGGLE.Text = "HIDE MAP" Then
            args(0) = "none"
            TS_btn_TOGGLE.Text = "SHOW MAP"
        Else
            args(0) = "inline"
            TS_btn_TOGGLE.Text = "HIDE MAP"
        End If
        webBrowser1.Document.InvokeScript("hidemap", args)

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Calls the page's toggleStreetView with no arguments.
        webBrowser1.Document.InvokeScript("toggleStreetView")
    End Sub

End Class
