' Lets callers hand the survey form an outlet id and map, flag whether the record is new along
' with a starting latitude and longitude, and read back the new outlet id with the typed name and
' brand. It also hooks every text, combo, check and radio control, however deeply nested, to one
' handler that sets is_Dirty. Once hooked, changes made from code also set the flag.
Imports MySql.Data.MySqlClient

Imports System.Drawing.Printing
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GoogleDirections
Imports Syncfusion.WinForms.Controls

Partial Public Class frmJP_Survey
    Inherits System.Windows.Forms.Form


    Public Sub iniID(Id, MyMap)
        myOutlID = Id
        _mymap = MyMap

    End Sub
    Public Sub INI(newR As Boolean, lat As Single, lon As Single)
        NEW_RECORD = newR
        newLatitud = lat
        newLongitud = lon
    End Sub

    ''' <summary>
    ''' name1 and marca are outputs filled from the form's fields. The return value is whatever
    ''' New_OUTL_ID currently holds.
    ''' </summary>
    Public Function getNew_OUTL_ID(ByRef marca As String, ByRef name1 As String) As Integer
        name1 = txtOutlName.Text
        marca = cboGASBrand.Text
        Return New_OUTL_ID

    End Function
#Region "Detects if record is Different"

    Private Sub SetIsDirty(sender As Object, e As EventArgs)
        is_Dirty = True
    End Sub
    ''' <summary>
    ''' Calling this twice on the same controls attaches the handler twice, which only sets the same
    ''' flag again.
    ''' </summary>
    Public Sub AddDirtyEvent(ByVal ctrl As Control)
        For Each c As Control In ctrl.Controls
            If TypeOf c Is TextBox Then
                Dim tx As TextBox = CType(c, TextBox)
                AddHandler tx.TextChanged, AddressOf SetIsDirty
            End If
            If TypeOf c Is CuadroDeTexto Then
                Dim tx As CuadroDeTexto = CType(c, CuadroDeTexto)
                AddHandler tx.TextChanged, AddressOf SetIsDirty
            End If
            If TypeOf c Is ComboBox Then
                Dim tx As ComboBox = CType(c, ComboBox)
                AddHandler tx.SelectedIndexChanged, AddressOf SetIsDirty
            End If
            If TypeOf c Is ComboDORVANEX Then
                Dim tx As ComboDORVANEX = CType(c, ComboDORVANEX)
                AddHandler tx.SelectedIndexChanged, AddressOf SetIsDirty
            End If

            If TypeOf c Is CheckBox Then
                Dim tx As CheckBox = CType(c, CheckBox)
                AddHandler tx.CheckedChanged, AddressOf SetIsDirty
            End If
            If TypeOf c Is RadioButton Then
                Dim tx As RadioButton = CType(c, RadioButton)
                AddHandler tx.CheckedChanged, AddressOf SetIsDirty
            End If
            ' Recursion reaches controls inside panels or group boxes, even when the container
            ' matches none of the types above.
            If c.Controls.Count > 0 Then
                AddDirtyEvent(c)
            End If

        Next
    End Sub
#End Region
End Class
