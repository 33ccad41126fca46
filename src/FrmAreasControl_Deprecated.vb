''' <summary>
''' Keeps the GMap.NET map control handed to INI in a form-level field.
''' </summary>
Public Class FrmAreasControl_Deprecated
    Dim myBCGmap As GMap.NET.WindowsForms.GMapControl
    Sub INI(mymap As GMap.NET.WindowsForms.GMapControl)
        myBCGmap = mymap
    End Sub
End Class
