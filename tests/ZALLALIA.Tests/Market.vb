Imports ZALLALIA

''' <summary>Test helper: points the program's BD module at the seed databases of db/seed.sql.</summary>
Public Module Market
    ''' <summary>The users database, as FrmStart's Local mode does.</summary>
    Public Sub UseUsers()
        BD.ChangeBD("DORVANEX_USERS", "127.0.0.1", "root", "", 3306)
    End Sub

    ''' <summary>The demo model database with its INFO_ account, as ctlUsers.autentificar1 does after a login.</summary>
    Public Sub UseDemo(Optional name As String = "DEMO_MARKET")
        BD.ChangeBD(name, "127.0.0.1", "dorvanex", "dorvanex", 3306)
    End Sub

    ''' <summary>The rows of a seed table ("DB.TABLE") before a test changes them, for Restore.</summary>
    Public Function Keep(table As String) As DataTable
        Dim t As New DataTable
        Using c As New MySql.Data.MySqlClient.MySqlConnection(Root)
            Call New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT * FROM " & table, c).Fill(t)
        End Using
        Return t
    End Function

    ''' <summary>Puts back the rows Keep read: the rows a test added go, the ones it changed are as they were.</summary>
    Public Sub Restore(table As String, kept As DataTable)
        Using c As New MySql.Data.MySqlClient.MySqlConnection(Root)
            c.Open()
            Call New MySql.Data.MySqlClient.MySqlCommand("DELETE FROM " & table, c).ExecuteNonQuery()
            For Each r As DataRow In kept.Rows
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("INSERT INTO " & table & " VALUES (" & String.Join(",", kept.Columns.Cast(Of DataColumn).Select(Function(x) "@p" & x.Ordinal)) & ")", c)
                For Each x As DataColumn In kept.Columns : cmd.Parameters.AddWithValue("@p" & x.Ordinal, r(x)) : Next
                cmd.ExecuteNonQuery()
            Next
            Call New MySql.Data.MySqlClient.MySqlCommand("ALTER TABLE " & table & " AUTO_INCREMENT = 1", c).ExecuteNonQuery() ' the next id follows the kept rows
        End Using
    End Sub

    Private Const Root = "Server=127.0.0.1;Port=3306;Uid=root;Pwd=;"
End Module
