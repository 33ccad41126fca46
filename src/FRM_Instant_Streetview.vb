Imports System.IO
Imports System.Drawing
Imports Microsoft.VisualBasic.CallType

<System.Runtime.InteropServices.ComVisible(True)> _
<System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Partial Public Class FRM_Instant_Streetview

    'Path of the web page folder
    Dim path1 As String
    ''' <summary>
    ''' Single keeps about seven significant digits, so a coordinate with three integer digits keeps
    ''' only about four decimals.
    ''' </summary>
    Public _Latitudes As Single
    Public _Longitudes As Single
    ''' <summary>
    ''' Stays 0 until ini_ is called, because the constructor does not set it.
    ''' </summary>
    Public _OUTL_NUM As Int32
    'Web Browser Object 
    Public webBrowser1 As New System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' Stores the coordinates and the outlet number
    ''' </summary>
    ''' <param name="lat"></param>
    ''' <param name="lng"></param>
    ''' <remarks></remarks>
    Public Sub ini_(ByVal lat As Single, ByVal lng As Single, ByVal OUTL_NUM As Int32)
        _Latitudes = lat
        _Longitudes = lng
        _OUTL_NUM = OUTL_NUM
    End Sub

    ''' <summary>
    ''' ObjectForScripting needs a COM-visible class, which the class attributes provide, and page
    ''' script can then call this form's public members.
    ''' </summary>
    Public Sub New(ByVal lat As Single, ByVal lng As Single)
        _Latitudes = lat
        _Longitudes = lng

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        'Not Display Javascript errors 
        webBrowser1.ScriptErrorsSuppressed = True
        'Getting web page folder path 
        path1 = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Webpage")
        'Initialize WebBrowser
        InitializeWebBrowser()
        'Set ObjectForScripting for JavaScript Callable methods to .net code
        webBrowser1.ObjectForScripting = Me
        'Not Show JavaScript errors 
        webBrowser1.ScriptErrorsSuppressed = True
    End Sub

    ''' <summary>
    ''' Webbrowser initalize mothod 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitializeWebBrowser()
        'Set Local Html file
        webBrowser1.Url = New Uri(System.IO.Path.Combine(path1, "DORVANEX_ST_VIEW.HTML"))
        'Set ObjectForScripting for JavaScript Callable methods to .net code
        webBrowser1.ObjectForScripting = Me
        'Disable Drag and Drop of Images from Web Page
        webBrowser1.AllowWebBrowserDrop = False
        'Disable Shortcut keys
        webBrowser1.WebBrowserShortcutsEnabled = False
        'Not Show JavaScript errors 
        webBrowser1.ScriptErrorsSuppressed = True

    End Sub

    ''' <summary>
    ''' Web browser load 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmStreetViewGoogle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Anchored on all four sides, the browser grows and shrinks with the form.
        webBrowser1.Anchor = ((System.Windows.Forms.AnchorStyles.Top _
                    Or (System.Windows.Forms.AnchorStyles.Bottom _
                    Or (System.Windows.Forms.AnchorStyles.Left _
                    Or System.Windows.Forms.AnchorStyles.Right))))
        webBrowser1.Location = New System.Drawing.Point(0, 0)
        ' Anchoring cannot shrink the browser below 120 by 120 pixels.
        webBrowser1.MinimumSize = New System.Drawing.Size(120, 120)
        webBrowser1.Name = "webBrowser"
        ' With scroll bars off, page content larger than the control is cut off.
        webBrowser1.ScrollBarsEnabled = False
        webBrowser1.Size = New System.Drawing.Size(Me.ClientSize.Width, Me.ClientSize.Height)
        webBrowser1.TabIndex = 39
        ' The browser joins the form only at Load, though its page began loading in the
        ' constructor.
        Me.Controls.Add(webBrowser1)
        AddHandler webBrowser1.DocumentCompleted, AddressOf webBrowser_DocumentCompleted
    End Sub

    ''' <summary>
    ''' Webbrowser document completed mothod
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub webBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)

    End Sub


End Class
