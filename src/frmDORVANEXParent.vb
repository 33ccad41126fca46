''' <summary>
''' Declares a class whose only member is an empty public constructor.
''' </summary>
Public Class frmDORVANEXParent

    Public Sub New()
    End Sub

End Class
