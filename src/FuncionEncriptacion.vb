' Used by clsUSERS: the reversible pair that stores passwords in USERS.
' EncriptarStr = Base64 of the UTF-8 bytes, DesencriptarStr = back; the database seed uses the same pair.
Public Module FuncionEncriptacion

    Public Function EncriptarStr(ByVal s As String) As String
        If String.IsNullOrEmpty(s) Then Return ""
        Return Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(s))
    End Function

    Public Function DesencriptarStr(ByVal s As String) As String
        If String.IsNullOrEmpty(s) Then Return ""
        Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(s))
    End Function

End Module
