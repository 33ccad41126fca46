Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Test helper: while an action runs, answers the program's message boxes (Mono's MessageBoxForm) and
''' closes the modal forms of the given types, recording what they said.
''' </summary>
Public Class Dialogs
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answer As DialogResult
    Private ReadOnly closeTypes As String()

    Private Sub New(answer As DialogResult, closeTypes As String())
        Me.answer = answer
        Me.closeTypes = closeTypes
    End Sub

    ''' <summary>Runs action; each message box gets answer, each open form named in closeTypes is closed.</summary>
    Public Shared Function Run(action As Action, Optional answer As DialogResult = DialogResult.OK, Optional closeTypes As String() = Nothing) As Dialogs
        Dim d As New Dialogs(answer, If(closeTypes, New String() {}))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, AddressOf d.Tick
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return d
    End Function

    Private Sub Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name = "MessageBoxForm" Then
                Dim fld = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(CStr(fld.GetValue(f)))
                f.DialogResult = answer
                Return
            ElseIf closeTypes.Contains(f.GetType.Name) AndAlso f.Visible Then
                Shown.Add(f.GetType.Name)
                f.Close()
                Return
            End If
        Next
    End Sub
End Class
