''' <summary>
''' Exchanges two variables' values of any type through ByRef parameters.
''' </summary>
Module Helper
    Sub Swap(Of T)(ByRef a As T, ByRef b As T)
        Dim temp As T = a
        a = b
        b = temp
    End Sub
End Module
