' Lets a caller hand the form an outlet ID and map control, set the new-record flag and
' coordinates, then read back the entered name and brand with a new ID.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.WindowsForms.Markers

Partial Public Class frmLAGAS_2Tabs
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "Properties"
    Public Sub iniID(Id As Integer, mymap As GMapControl)
        Me.myOutlID = Id
        Me.myDORVANEXMap = mymap
    End Sub

#End Region

#Region "Routines"
    Public Sub INI(newR As Boolean, lat As Single, lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
    End Sub

    ''' <summary>
    ''' Fills both ByRef arguments from the form's text boxes before returning
    ''' Utilities.New_OUTL_ID.
    ''' </summary>
    Public Function getNew_OUTL_ID(ByRef marca As String, ByRef name1 As String) As Integer

        name1 = Me.txtOUTLname.Text
        marca = Me.cboGASBrand.Text

        Return Utilities.New_OUTL_ID

    End Function

#End Region

End Class
