' Runs SQL against a MySQL server whose host, user, password, database and port are kept in
' module-level fields that every caller shares. INI1 (chosen by gServer), ChangeBD or the
' properties fill those fields. Each query method then rebuilds the shared connection string s
' from the current fields and opens a fresh connection for that call, so a change takes effect on
' the next query. Reads return a DataTable or DataSet and writes return 1 or 0. Most failures show
' a message box and give an empty or zero result instead of throwing. Export reuses the last built
' s, so a query must have run before it.
Imports MySql.Data.MySqlClient
Public Module BD
    ''' <summary>
    ''' Shared connection used only by Connect1, Abrir and Close1; the query methods open their own
    ''' connection each call.
    ''' </summary>
    Dim Cnx As MySqlConnection
    ''' <summary>
    ''' Connection string last built by Connect1 or a query method; getConnecionString and Export
    ''' read it as it stands.
    ''' </summary>
    Dim s As String
    Dim computerName As String
    Dim bdName As String
    Dim SOURCE, UID, PWD As String
    Dim PORT As Integer
    ''' <summary>
    ''' Counts failures in Abrir and Close1 only; errors inside the query methods leave it
    ''' unchanged.
    ''' </summary>
    Public erroresCount As Integer
    Public gServer As Integer = 1 'define si el servidor profesional o el casero
    ''' <summary>
    ''' Overwrites all five settings with the set chosen by gServer (2, Local: the settings' DefaultBD*).
    ''' Any other value leaves the current settings as they are.
    ''' </summary>
    Sub INI1()
        ' Case 0 uses the loopback host with fixed values, case 1 takes only the host from
        ' settings, and case 2 takes every value from settings through ChangeBD.
        Select Case gServer
            Case 0
                MsgBox("This is supposed to be controlled else where...")
                SOURCE = "127.0.0.1"
                UID = "root"
                PWD = ""
                PORT = "3306"
                bdName = "DORVANEX_USERS"
            Case 1
                bdName = "DORVANEX_USERS"
                SOURCE = My.Settings.DefaultBDsource
                UID = "DORVANEX_REMOTE"
                PWD = "<DB_PASSWORD>"
                PORT = "3306"
            Case 2
                ChangeBD("DORVANEX_USERS", My.Settings.DefaultBDsource, My.Settings.DefaultBDUID, My.Settings.DefaultBDpwd, My.Settings.DefaultBDport)
        End Select
    End Sub

    ''' <summary>
    ''' Gives s as last built. It is Nothing until Connect1 or a query method runs, and it does not
    ''' show property or ChangeBD changes until the next rebuild.
    ''' </summary>
    Public Function getConnecionString() As String
        Return s
    End Function
    ''' <summary>
    ''' The setters only store the value and nothing reconnects. The port has no property; only
    ''' ChangeBD and INI1 set it.
    ''' </summary>
    Public Property _BDname() As String
        Get
            Return bdName
        End Get
        Set(ByVal Value As String)
            bdName = Value
        End Set
    End Property
    Public Property _PWD() As String
        Get
            Return PWD
        End Get
        Set(ByVal Value As String)
            PWD = Value
        End Set
    End Property
    Public Property _Source() As String
        Get
            Return SOURCE
        End Get
        Set(ByVal Value As String)
            SOURCE = Value
        End Set
    End Property
    Public Property _UID() As String
        Get
            Return UID
        End Get
        Set(ByVal Value As String)
            UID = Value
        End Set
    End Property
    Public Function Export(dir As String) As Boolean
        Try
            ' Keys name the tables to dump and values are the SELECT whose rows are written; three
            ' of the four keep only rows with tactic_id above 0.
            Dim tablesDic As Dictionary(Of String, String) = New Dictionary(Of String, String)
            tablesDic("tactic") = "SELECT * FROM `tactic`;"
            tablesDic("outl_tac") = "SELECT * FROM `outl_tac` where tactic_id>0;"
            tablesDic("cr") = "SELECT * FROM `cr` where tactic_id>0;"
            tablesDic("vvsr_tac") = "SELECT * FROM `vvsr_tac` where tactic_id>0;"

            ' Opens with s as last built, not with the current fields.
            Using conn As New MySqlConnection(s)
                Using cmd As New MySqlCommand()
                    Using mb As New MySqlBackup(cmd)
                        cmd.Connection = conn
                        conn.Open()
                        ' Leaves out table definitions, so the file holds row data only and needs
                        ' the tables to exist wherever it is loaded.
                        mb.ExportInfo.ExportTableStructure = False
                        mb.ExportInfo.TablesToBeExportedDic = tablesDic
                        ' Plain concatenation, so dir needs a trailing separator: "C:\bk\" gives
                        ' "C:\bk\backup.sql", while "C:\bk" gives "C:\bkbackup.sql".
                        mb.ExportToFile(dir + "backup.sql")
                    End Using
                End Using
            End Using
            Return True
        Catch ex As Exception
            ' Any failure, including a connection string that was never built, returns False with
            ' no message.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Only assigns the five fields; nothing is opened until a query method rebuilds the connection
    ''' string.
    ''' </summary>
    Public Sub ChangeBD(name As String, SOURCE1 As String, UID1 As String, PWD1 As String, PORT1 As Integer)
        bdName = name
        SOURCE = SOURCE1
        UID = UID1
        PWD = PWD1
        PORT = PORT1
    End Sub
    Public Function workWithTheNewConnecionString(query As String, Optional ByRef tb As DataTable = Nothing) As Boolean
        ' INI1 overwrites the shared settings, so the current ones are saved here and restored in
        ' Finally, even after an error.
        Dim bd0 As String = bdName
        Dim SOURCE0 As String = SOURCE
        Dim UID0 As String = UID
        Dim PWD0 As String = PWD
        Dim PORT0 As Integer = PORT
        Try
            INI1()
            ' Dispatch uses the first three letters, case-insensitive: "select * from t" goes to
            ' QueryView and fills tb. A query with any other prefix runs nothing but still returns
            ' True.
            If query.Substring(0, 3).ToUpper = "UPD" Then
                QueryUpdate(query)
            ElseIf query.Substring(0, 3).ToUpper = "SEL" Then
                tb = QueryView(query)
            End If
        Catch ex As Exception
            ' The called methods catch their own errors, so False mostly comes from Substring on a
            ' null query or one shorter than three characters.
            Return False
        Finally
            ChangeBD(bd0, SOURCE0, UID0, PWD0, PORT0)
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Unlike the query methods, it uses a 5-second connect timeout and a 320-second command
    ''' timeout, and keeps the connection open in Cnx.
    ''' </summary>
    Private Sub Connect1()
        Cnx = New MySqlConnection
        computerName = My.Computer.Name
        s = "Data Source=" & SOURCE & ";uid=" & UID & ";Password=" & PWD & ";Database=" & bdName & ";default command timeout=320;Port=" & PORT & ";character set=utf8;Connection Timeout=5;Allow User Variables=True"
        Cnx.ConnectionString = s
        Abrir()
    End Sub
    ''' <summary>
    ''' A failed open is counted and shown but not rethrown, so Cnx may remain closed.
    ''' </summary>
    Private Sub Abrir()
        Try
            Cnx.Open()
        Catch ex As Exception
            erroresCount += 1
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Dispose runs even when Close fails, so Cnx can't be reused after this call.
    ''' </summary>
    Private Sub Close1()
        Try
            Cnx.Close()
        Catch ex As Exception
            erroresCount += 1
            MsgBox(ex.Message)
            MsgBox(ex.ToString)
        End Try
        Cnx.Dispose()
    End Sub
    ''' <summary>
    ''' Also overwrites the shared s, which Export and getConnecionString then see.
    ''' </summary>
    Public Function queryDataSet(Cadena As String) As DataSet
        Try
            s = "Data Source=" & SOURCE & ";uid=" & UID & ";Password=" & PWD & ";Database=" & bdName & ";default command timeout=300;Port=" & PORT & ";character set=utf8;Connection Timeout=60;Allow User Variables=True;"
            Dim objAdaptador As MySqlDataAdapter
            Dim dsTabla As New DataSet()
            Using conx As New MySqlConnection(s)
                Using cmd As New MySqlCommand(Cadena)
                    conx.Open()
                    cmd.Connection() = conx
                    objAdaptador = New MySqlDataAdapter(cmd)
                    ' The first result set becomes table "NuevaTabla"; on failure the caller gets
                    ' a DataSet with no tables.
                    objAdaptador.Fill(dsTabla, "NuevaTabla")
                    cmd.Dispose()
                    conx.Close()
                    conx.Dispose()
                End Using
            End Using
            Return dsTabla
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataSet
        End Try

    End Function
    Public Function queryDataTable(Cadena As String) As DataTable
        Try
            ' With an empty password the string leaves out Password. PWD must already be set
            ' through INI1, ChangeBD or _PWD; Nothing throws here and leads to an empty table.
            If PWD.Length > 0 Then s = "Data Source=" & SOURCE & ";uid=" & UID & ";Password=" & PWD & ";Database=" & bdName & ";default command timeout=300;Port=" & PORT & ";character set=utf8;Connection Timeout=60;Allow User Variables=True;" Else s = "Data Source=" & SOURCE & ";uid=" & UID & ";Database=" & bdName & ";default command timeout=300;Port=" & PORT & ";character set=utf8;Connection Timeout=60;Allow User Variables=True;"
            Dim objAdaptador As MySqlDataAdapter
            Dim dsTabla As New DataSet()
            Using conx As New MySqlConnection(s)
                Using cmd As New MySqlCommand(Cadena)
                    conx.Open()
                    cmd.Connection() = conx
                    objAdaptador = New MySqlDataAdapter(cmd)
                    objAdaptador.Fill(dsTabla, "NuevaTabla")
                    cmd.Dispose()
                    conx.Close()

                    conx.Dispose()
                End Using
            End Using
            ' Only the first result set is returned. If Fill added no table, Tables(0) throws and
            ' the catch returns an empty DataTable.
            Return dsTabla.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataTable
        End Try
    End Function
    ''' <summary>
    ''' Writes a DataTable's pending changes to VVSR one row at a time. Returns True only if every
    ''' row went through.
    ''' </summary>
    Public Function BatchUpdate_VVSR(dataTable As DataTable) As Boolean
        Try
            ' Built in a local variable, so the shared s keeps its previous value.
            Dim s1 As String = "Data Source=" & SOURCE & ";uid=" & UID & ";Password=" & PWD & ";Database=" & bdName & ";default command timeout=300;Port=" & PORT & ";character set=utf8;Connection Timeout=60;Allow User Variables=True;"
            Using conn As New MySqlConnection(s1)
                Dim da As New MySqlDataAdapter

                conn.Open()
                ' Rows are matched on OUTL_ID, ref_prod and TACTIC_ID; the other columns are
                ' overwritten.
                da.UpdateCommand = New MySqlCommand("UPDATE VVSR SET BR_NAME=@BR_NAME,Type_Of_Operation=@Type_Of_Operation,OUTL_NAME=@OUTL_NAME,LATY_NUM=@LATY_NUM,LONX_NUM=@LONX_NUM, Tac_Type=@Tac_Type,Survey_Vol=@Survey_Vol,DMD_SCR=@DMD_SCR,TRAFFIC_SCR=@TRAFFIC_SCR,FAC_SCR=@FAC_SCR, MERCH_SCR=@MERCH_SCR, PRICE_SCR=@PRICE_SCR, AREA_SCR=@AREA_SCR,OPER_SCR=@OPER_SCR, BA_SCR=@BA_SCR, BC_SCR=@BC_SCR, LOC_Vol=@LOC_Vol, FL_VOL=@FL_VOL, BRD_VOL=@BRD_VOL, Price_VOL=@Price_VOL, OPER_VOL=@OPER_VOL, CALC_VOL=@CALC_VOL, ACTIVE=@ACTIVE WHERE OUTL_ID=@OUTL_ID and ref_prod=@ref_prod and TACTIC_ID=@TACTIC_ID;", conn)
                ' Each parameter reads the row column of the same name, so the DataTable must have
                ' every column listed here.
                da.UpdateCommand.Parameters.Add("@OUTL_ID", MySqlDbType.Int32, 11, "OUTL_ID")
                da.UpdateCommand.Parameters.Add("@TACTIC_ID", MySqlDbType.Int32, 11, "TACTIC_ID")
                da.UpdateCommand.Parameters.Add("@Ref_Prod", MySqlDbType.Int32, 4, "Ref_Prod")
                da.UpdateCommand.Parameters.Add("@BR_Name", MySqlDbType.VarString, 150, "BR_Name")
                da.UpdateCommand.Parameters.Add("@Type_Of_Operation", MySqlDbType.Int32, 4, "Type_Of_Operation")
                da.UpdateCommand.Parameters.Add("@OUTL_NAME", MySqlDbType.VarString, 150, "OUTL_NAME")
                da.UpdateCommand.Parameters.Add("@LATY_NUM", MySqlDbType.Double, 15, "LATY_NUM")
                da.UpdateCommand.Parameters.Add("@LONX_NUM", MySqlDbType.Double, 15, "LONX_NUM")
                da.UpdateCommand.Parameters.Add("@Tac_Type", MySqlDbType.Int32, 4, "Tac_Type")
                da.UpdateCommand.Parameters.Add("@Survey_Vol", MySqlDbType.Int32, 11, "Survey_Vol")
                da.UpdateCommand.Parameters.Add("@DMD_SCR", MySqlDbType.Double, 15, "DMD_SCR")
                da.UpdateCommand.Parameters.Add("@TRAFFIC_SCR", MySqlDbType.Int32, 4, "TRAFFIC_SCR")
                da.UpdateCommand.Parameters.Add("@Fac_SCR", MySqlDbType.Int32, 4, "Fac_SCR")
                da.UpdateCommand.Parameters.Add("@MERCH_SCR", MySqlDbType.Int32, 4, "MERCH_SCR")
                da.UpdateCommand.Parameters.Add("@PRICE_SCR", MySqlDbType.Int32, 4, "PRICE_SCR")
                da.UpdateCommand.Parameters.Add("@AREA_SCR", MySqlDbType.Double, 15, "AREA_SCR")
                da.UpdateCommand.Parameters.Add("@Oper_SCR", MySqlDbType.Double, 15, "Oper_SCR")
                da.UpdateCommand.Parameters.Add("@BA_SCR", MySqlDbType.Int32, 4, "BA_SCR")
                da.UpdateCommand.Parameters.Add("@BC_SCR", MySqlDbType.Double, 15, "BC_SCR")
                da.UpdateCommand.Parameters.Add("@LOC_Vol", MySqlDbType.Int32, 11, "LOC_Vol")
                da.UpdateCommand.Parameters.Add("@FL_VOL", MySqlDbType.Int32, 11, "FL_VOL")
                da.UpdateCommand.Parameters.Add("@BRD_VOL", MySqlDbType.Int32, 11, "BRD_VOL")
                da.UpdateCommand.Parameters.Add("@Price_VOL", MySqlDbType.Int32, 11, "Price_VOL")
                da.UpdateCommand.Parameters.Add("@OPER_VOL", MySqlDbType.Int32, 11, "OPER_VOL")
                da.UpdateCommand.Parameters.Add("@CALC_VOL", MySqlDbType.Double, 15, "CALC_VOL")
                da.UpdateCommand.Parameters.Add("@ACTIVE", MySqlDbType.Int32, 4, "ACTIVE")
                ' None keeps the adapter from copying anything from the server back into the rows.
                da.UpdateCommand.UpdatedRowSource = UpdateRowSource.None

                da.InsertCommand = New MySqlCommand("INSERT INTO VVSR (OUTL_ID, TACTIC_ID, ref_prod,BR_NAME, Type_Of_Operation,OUTL_NAME,LATY_NUM,LONX_NUM,Tac_Type,Survey_Vol,DMD_SCR,TRAFFIC_SCR,FAC_SCR, MERCH_SCR, PRICE_SCR, AREA_SCR,OPER_SCR, BA_SCR, BC_SCR, LOC_Vol, FL_VOL, BRD_VOL, Price_VOL, OPER_VOL, CALC_VOL, ACTIVE) VALUES (@OUTL_ID,@TACTIC_ID,@ref_prod,@BR_NAME,@Type_Of_Operation,@OUTL_NAME,@LATY_NUM,@LONX_NUM,@Tac_Type,@Survey_Vol,@DMD_SCR,@TRAFFIC_SCR,@FAC_SCR,@MERCH_SCR,@PRICE_SCR,@AREA_SCR,@OPER_SCR,@BA_SCR,@BC_SCR,@LOC_Vol,@FL_VOL,@BRD_VOL,@Price_VOL,@OPER_VOL,@CALC_VOL,@ACTIVE);", conn)
                da.InsertCommand.Parameters.Add("@OUTL_ID", MySqlDbType.Int32, 11, "OUTL_ID")
                da.InsertCommand.Parameters.Add("@TACTIC_ID", MySqlDbType.Int32, 11, "TACTIC_ID")
                da.InsertCommand.Parameters.Add("@Ref_Prod", MySqlDbType.Int32, 4, "Ref_Prod")
                da.InsertCommand.Parameters.Add("@BR_Name", MySqlDbType.VarString, 150, "BR_Name")
                da.InsertCommand.Parameters.Add("@Type_Of_Operation", MySqlDbType.Int32, 4, "Type_Of_Operation")
                da.InsertCommand.Parameters.Add("@OUTL_NAME", MySqlDbType.VarString, 150, "OUTL_NAME")
                da.InsertCommand.Parameters.Add("@LATY_NUM", MySqlDbType.Double, 15, "LATY_NUM")
                da.InsertCommand.Parameters.Add("@LONX_NUM", MySqlDbType.Double, 15, "LONX_NUM")
                da.InsertCommand.Parameters.Add("@Tac_Type", MySqlDbType.Int32, 4, "Tac_Type")
                da.InsertCommand.Parameters.Add("@Survey_Vol", MySqlDbType.Int32, 11, "Survey_Vol")
                da.InsertCommand.Parameters.Add("@DMD_SCR", MySqlDbType.Double, 15, "DMD_SCR")
                da.InsertCommand.Parameters.Add("@TRAFFIC_SCR", MySqlDbType.Int32, 4, "TRAFFIC_SCR")
                da.InsertCommand.Parameters.Add("@Fac_SCR", MySqlDbType.Int32, 4, "Fac_SCR")
                da.InsertCommand.Parameters.Add("@MERCH_SCR", MySqlDbType.Int32, 4, "MERCH_SCR")
                da.InsertCommand.Parameters.Add("@PRICE_SCR", MySqlDbType.Int32, 4, "PRICE_SCR")
                da.InsertCommand.Parameters.Add("@AREA_SCR", MySqlDbType.Double, 15, "AREA_SCR")
                da.InsertCommand.Parameters.Add("@Oper_SCR", MySqlDbType.Double, 15, "Oper_SCR")
                da.InsertCommand.Parameters.Add("@BA_SCR", MySqlDbType.Int32, 4, "BA_SCR")
                da.InsertCommand.Parameters.Add("@BC_SCR", MySqlDbType.Double, 15, "BC_SCR")
                da.InsertCommand.Parameters.Add("@LOC_Vol", MySqlDbType.Int32, 11, "LOC_Vol")
                da.InsertCommand.Parameters.Add("@FL_VOL", MySqlDbType.Int32, 11, "FL_VOL")
                da.InsertCommand.Parameters.Add("@BRD_VOL", MySqlDbType.Int32, 11, "BRD_VOL")
                da.InsertCommand.Parameters.Add("@Price_VOL", MySqlDbType.Int32, 11, "Price_VOL")
                da.InsertCommand.Parameters.Add("@OPER_VOL", MySqlDbType.Int32, 11, "OPER_VOL")
                da.InsertCommand.Parameters.Add("@CALC_VOL", MySqlDbType.Double, 15, "CALC_VOL")
                da.InsertCommand.Parameters.Add("@ACTIVE", MySqlDbType.Double, 11, "ACTIVE")
                da.InsertCommand.UpdatedRowSource = UpdateRowSource.None

                ' One statement per round trip. With no transaction, rows sent before a failure
                ' stay written.
                da.UpdateBatchSize = 1
                ' Added rows use InsertCommand and Modified rows use UpdateCommand; Unchanged rows
                ' are skipped. There is no DeleteCommand, so a Deleted row makes Update throw and
                ' the method return False.
                da.Update(dataTable)
                conn.Close()
            End Using
            Return True
        Catch ex As Exception

        End Try
        ' Reached only through the empty Catch, so failures give no message.
        Return False
    End Function
    ''' <summary>
    ''' Returns 1 on success and 0 on failure after a message box; it does not return the number of
    ''' affected rows.
    ''' </summary>
    Public Function ExecuteQuerytAlter(strrealizarConsult As String) As Integer
        Try
            s = "Data Source=" & SOURCE & ";uid=" & UID & ";Password=" & PWD & ";Database=" & bdName & ";default command timeout=300;Port=" & PORT & ";character set=utf8;Connection Timeout=60;Allow User Variables=True;"
            Using conx1 As New MySqlConnection(s)
                Using cmd As New MySqlCommand(strrealizarConsult)
                    conx1.Open()
                    cmd.Connection() = conx1
                    cmd.ExecuteNonQuery()
                    conx1.Close()
                    conx1.Dispose()
                    Return 1
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Same as ExecuteQuerytAlter without the message box, so failures are visible only through the
    ''' 0 result.
    ''' </summary>
    Public Function ConsultWithOutAlerts(strrealizarConsult As String) As Integer
        Try
            s = "Data Source=" & SOURCE & ";uid=" & UID & ";Password=" & PWD & ";Database=" & bdName & ";default command timeout=300;Port=" & PORT & ";character set=utf8;Connection Timeout=60;Allow User Variables=True;"
            Dim dsTabla As New DataSet()
            Using conx1 As New MySqlConnection(s)
                Using cmd As New MySqlCommand(strrealizarConsult)
                    conx1.Open()
                    cmd.Connection() = conx1
                    cmd.ExecuteNonQuery()
                    conx1.Close()
                    conx1.Dispose()
                    Return 1
                End Using
            End Using
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the same field as the _BDname getter.
    ''' </summary>
    Public Function getname()
        Return bdName
    End Function
    ''' <summary>
    ''' Holds the last statement passed through QueryInsert, QueryUpdate, QueryDelete or
    ''' QueryProcedure.
    ''' </summary>
    Dim Line As String
    Dim delete As Boolean = False
    ''' <summary>
    ''' QueryInsert, QueryUpdate and QueryDelete don't check the statement type; all three return
    ''' ExecuteQuerytAlter's 1 or 0.
    ''' </summary>
    Public Function QueryInsert(Query As String) As Integer
        Line = Query
        Return ExecuteQuerytAlter(Line)
    End Function
    Public Function QueryUpdate(query As String) As Integer
        Line = query
        Return ExecuteQuerytAlter(Line)
    End Function
    Public Function QueryDelete(query As String) As Integer
        delete = True
        Line = query
        Return ExecuteQuerytAlter(Line)
    End Function
    ''' <summary>
    ''' QueryView and QueryProcedure both delegate to queryDataTable, so they share its first-table
    ''' result and empty-table failure.
    ''' </summary>
    Public Function QueryView(query As String) As DataTable
        Return queryDataTable(query)
    End Function
    Public Function QueryViewDataSet(query As String) As DataSet
        Return queryDataSet(query)
    End Function
    Public Function QueryProcedure(query As String) As DataTable
        Line = query
        Return queryDataTable(Line)
    End Function
End Module
