' Lets a caller pass in an ID and map, or a new-record flag with coordinates, then read back the
' entered name and brand.
Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports ZALLALIA.DORVANEX_GOOGLE_DIRECTIONS
Partial Public Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private WithEvents panel2 As System.Windows.Forms.Panel

    Private WithEvents LeftTopPanel As System.Windows.Forms.Panel

    Public Sub iniID(Id As Integer, mymap As GMap.NET.WindowsForms.GMapControl)
        myOutlID = Id
        myDORVANEXMap = mymap
    End Sub

    ''' <summary>
    ''' Stores the flag and coordinates exactly as given, without any range check.
    ''' </summary>
    Public Sub INI(newR As Boolean, lat As Single, lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
    End Sub

    ''' <summary>
    ''' Fills both ByRef arguments from the form's controls; the returned ID comes from
    ''' Utilities.New_OUTL_ID, not from this form.
    ''' </summary>
    Public Function getNew_OUTL_ID(ByRef marca As String, ByRef name1 As String) As Integer
        name1 = txtOUTLname.Text
        marca = cboGASBrand.Text
        Return Utilities.New_OUTL_ID
    End Function
End Class
