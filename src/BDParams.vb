' Runs SQL with its values as MySqlCommand parameters (@p0, @p1, ...), on the connection the BD
' module is using.
Imports MySql.Data.MySqlClient

Public Module BDParams

    Private Function NewCommand(ByVal sql As String, ByVal values() As Object) As MySqlCommand
        ' If BD has no connection string yet, a throwaway query goes through BD.QueryView first,
        ' and the string is then read again for the new connection.
        If String.IsNullOrEmpty(BD.getConnecionString()) Then BD.QueryView("Select 1")
        Dim cmd As New MySqlCommand(sql, New MySqlConnection(BD.getConnecionString()))
        ' Each value binds by position, so values(1) becomes @p1. An empty ParamArray adds no
        ' parameters.
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        ' The command comes back with its own connection already open, and the caller must dispose
        ' of both.
        cmd.Connection.Open()
        Return cmd
    End Function

    Public Function QueryParams(ByVal sql As String, ParamArray values() As Object) As DataTable
        Dim tb As New DataTable
        ' The connection is listed in the Using as well, so it is disposed along with the command
        ' even if the reader throws.
        Using cmd = NewCommand(sql, values), conn = cmd.Connection
            tb.Load(cmd.ExecuteReader())
        End Using
        Return tb
    End Function

    Public Function ExecParams(ByVal sql As String, ParamArray values() As Object) As Integer
        Using cmd = NewCommand(sql, values), conn = cmd.Connection
            ' Returns the affected-row count reported by the server.
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

End Module
