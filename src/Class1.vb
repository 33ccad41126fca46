Public Module Class1

    ''' <summary>
    ''' Substitute for ISNULL
    ''' </summary>
    ''' <param name="S"></param>
    ''' <param name="Def"></param>
    ''' <returns></returns>
    Public Function NZ(S, Def)
        ' Only DBNull is replaced by Def; Nothing and empty values pass through unchanged.
        If IsDBNull(S) Then
            Return Def
        Else
            Return S
        End If
    End Function

End Module
