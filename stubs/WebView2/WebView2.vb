' Stand-in for Microsoft.Web.WebView2 (the served package's control needs the WebView2 runtime, whose
' WebView2Loader.dll Mono here lacks): a plain control without a browser engine.
' Initialization completes at once; navigation loads no page and reports NavigationCompleted with
' IsSuccess False; scripts do not run and return "null".
Imports System.ComponentModel
Imports System.Drawing
Imports System.Threading.Tasks
Imports System.Windows.Forms
Imports Microsoft.Web.WebView2.Core

Namespace Microsoft.Web.WebView2.Core

    Public Class CoreWebView2InitializationCompletedEventArgs
        Inherits EventArgs
        Public ReadOnly Property IsSuccess As Boolean = True
    End Class

    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs
        Public ReadOnly Property IsSuccess As Boolean = False
    End Class

    Public Class CoreWebView2Settings
        Public Property IsStatusBarEnabled As Boolean = True
        Public Property IsScriptEnabled As Boolean = True
    End Class

    Public Class CoreWebView2
        Public ReadOnly Property Settings As New CoreWebView2Settings()

        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)

        ''' <summary>
        ''' The uri is ignored, so even a malformed one ends in NavigationCompleted; the real
        ''' Navigate throws ArgumentException for an invalid URI.
        ''' </summary>
        Public Sub Navigate(uri As String)
            RaiseEvent NavigationCompleted(Me, New CoreWebView2NavigationCompletedEventArgs())
        End Sub

        Public Function ExecuteScriptAsync(javaScript As String) As Task(Of String)
            Return Task.FromResult("null")
        End Function
    End Class

End Namespace

Namespace Microsoft.Web.WebView2.WinForms

    Public Class WebView2
        Inherits Control
        Implements ISupportInitialize

        Private _core As CoreWebView2

        Public Property CreationProperties As Object
        Public Property DefaultBackgroundColor As Color = Color.White
        Public Property ZoomFactor As Double = 1.0

        Public Event CoreWebView2InitializationCompleted As EventHandler(Of CoreWebView2InitializationCompletedEventArgs)
        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)

        <Browsable(False)>
        Public ReadOnly Property CoreWebView2 As CoreWebView2
            Get
                Return _core
            End Get
        End Property

        ''' <summary>
        ''' The environment argument is ignored; the real control creates its core in that
        ''' environment.
        ''' </summary>
        Public Function EnsureCoreWebView2Async(Optional environment As Object = Nothing) As Task
            If _core Is Nothing Then
                _core = New CoreWebView2()
                AddHandler _core.NavigationCompleted, Sub(s, e) RaiseEvent NavigationCompleted(Me, e)
                RaiseEvent CoreWebView2InitializationCompleted(Me, New CoreWebView2InitializationCompletedEventArgs())
            End If
            Return Task.CompletedTask
        End Function

        Public Function ExecuteScriptAsync(script As String) As Task(Of String)
            Return Task.FromResult("null")
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
