' Stand-in for the licence component (License.dll, not served here): a key check that always
' refuses. No key is made, stored or accepted.
' Declared in the global namespace so that callers' plain `License` binds here before the
' System.ComponentModel.License their Imports bring in.
Public Class License
    ''' <summary>Always False: no key is valid in this build.</summary>
    Public Function IsGoodKey(appName As String, userName As String, key As String, mask As String, alphabet As String) As Boolean
        Return False
    End Function
End Class
