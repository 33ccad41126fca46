Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json
Imports System.Net.Mail
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports System.Math

Imports Syncfusion.Windows.Forms.Tools.XPMenus
Imports ZALLALIA.MYBCG.NET
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDORVANEXMain
    Inherits Syncfusion.Windows.Forms.Tools.RibbonForm

    'Required by the Windows Form Designer

    ' current displayed position 

    '    <Control de Loading>  Propiedad de Control de Loading
    '    </Control de Loading>

    ' current lon and lat center of screen go into goMap grid in the center
    ' declarations of -some- global variables

    ' Declarations of -some- global variables used by Drag Marker
#Region "Interface Form"

#End Region

    ''' <summary>
    ''' Declared Ansi, but no parameter is a String, so the character set changes nothing here. A
    ''' Boolean wParam is marshalled as a four-byte Win32 BOOL, so True arrives as 1 and False as 0.
    ''' The call does not return until the receiving window procedure has handled the message. A
    ''' Declare statement is implicitly Shared, so it needs no form instance.
    ''' </summary>
    Private Declare Ansi Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Boolean, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Public and implicitly Shared, so other code can call it without a form instance. Windows
    ''' returns 0 for an smIndex it does not recognise.
    ''' </summary>
    Public Declare Auto Function GetSystemMetrics Lib "user32.dll" (ByVal smIndex As Integer) As Integer


End Class
