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
End Module
