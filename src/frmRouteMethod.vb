''' <summary>
''' Lets the user pick a routing engine. Load fills the combo box, with fewer choices when
''' Utilities.Model is "JPCST", and the button stores an accepted name in _Result before closing, so
''' callers read _Result afterwards.
''' </summary>
Public Class frmRouteMethod
    Public _Result As String

    Private Sub frmRouteMethod_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '	Adding the Routing Engines to the combobox>> 20240824
        If Utilities.Model = "JPCST" Then
            Me.ComboBox1.Items.Add("OSM")
            Me.ComboBox1.Items.Add("GM")
        Else
            Me.ComboBox1.Items.Add("HERE")
            Me.ComboBox1.Items.Add("OSM")
            Me.ComboBox1.Items.Add("GM")
            Me.ComboBox1.Items.Add("TOMTOM")
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Checking to have only valid engines in the field>>> 20240824
        Dim ValueSelected As String = Me.ComboBox1.Text
        ' The check uses all four names whatever Model is. Anything else, including empty text,
        ' leaves _Result unchanged and the form open.
        If ValueSelected = "" Or (ValueSelected <> "OSM" And ValueSelected <> "GM" And ValueSelected <> "HERE" And ValueSelected <> "TOMTOM") Then
            MsgBox("Invalid Routing Engine name. Change was not performed...")
        Else
            _Result = ValueSelected
            Me.Close()
        End If
    End Sub
End Class
