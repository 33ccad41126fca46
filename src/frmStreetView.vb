' Hosts a Street View control in an element host; INI must run before the form loads so the stored
' coordinate is used, and zoom grows with free physical memory.
Imports Microsoft.VisualBasic.Devices
Public Class frmStreetView
    Dim mycoord As String = ""

    Sub INI(coord As String)
        mycoord = coord
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim myStreetcontrol As New StreetView.StreetViewControl
        Dim myam As Integer = 1
        ' Megabytes free; for example, 200 gives zoom 3, while 50 to 69 matches no branch and
        ' keeps the default 1.
        Dim freec As Integer = CInt(My.Computer.Info.AvailablePhysicalMemory / 1024 / 1024)

        If freec < 50 Then
            myam = 1
        ElseIf freec < 140 And freec >= 70 Then
            myam = 2
        ElseIf freec < 360 And freec >= 140 Then
            myam = 3
        ElseIf freec >= 360 Then
            myam = 4
        End If

        myStreetcontrol.Zoom = myam

        If myStreetcontrol.IsPossible(mycoord) Then
            myStreetcontrol.LntLng = mycoord
        End If

        Me.ElementHost1.Child = myStreetcontrol
    End Sub
End Class
