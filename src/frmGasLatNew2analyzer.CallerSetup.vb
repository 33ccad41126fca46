' Lets a caller give the form an outlet id and map control, set the new-record flag with a
' starting position, and read back the typed name and brand.
Imports System.Security.Cryptography
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Net.Mail
Imports System.Drawing.Drawing2D

Partial Public Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    Public Sub iniID(ByVal Id As Integer, ByVal mymap As gmap.net.windowsforms.GMapControl)
        myOutlID = Id
        myDORVANEXMap = mymap
    End Sub

    Public Sub INI(ByVal newR As Boolean, ByVal lat As Single, ByVal lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
    End Sub

    ''' <summary>
    ''' The name and brand come back through the ByRef arguments, read from the controls when
    ''' called; the return value is Utilities.New_OUTL_ID.
    ''' </summary>
    Public Function getNew_OUTL_ID(ByRef marca As String, ByRef name1 As String) As Integer
        name1 = txtOUTLname.Text
        marca = cboGASBrand.Text
        Return Utilities.New_OUTL_ID
    End Function

End Class
