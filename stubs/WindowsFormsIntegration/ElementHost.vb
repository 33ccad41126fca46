' Stand-in for WindowsFormsIntegration (WPF hosting, not in Mono): ElementHost is a plain Panel whose
' Child, a Windows Forms control here (the StreetView stand-in is one), fills it.
Imports System.Windows.Forms

Namespace System.Windows.Forms.Integration

    Public Class ElementHost
        Inherits Panel

        Private _child As Control

        Public Property Child As Control
            Get
                Return _child
            End Get
            Set(value As Control)
                If _child IsNot Nothing Then Controls.Remove(_child)
                _child = value
                If value IsNot Nothing Then
                    value.Dock = DockStyle.Fill
                    Controls.Add(value)
                End If
            End Set
        End Property
    End Class

End Namespace
