Imports MySql.Data.MySqlClient

''' <summary>
''' Thin wrapper over one MySQL connection string. Each public query opens a fresh connection
''' through Connect, runs a single statement and closes it again. Most errors are reported through
''' message boxes instead of exceptions. setConnecionString must be called before any query, because
''' Connect reads the stored string.
''' </summary>
Public Class BDindependent

    ''' <summary>
    ''' Replaced by every Connect call and read by the Execute helpers, which assume Connect has
    ''' just run on the same instance.
    ''' </summary>
    Dim Cnx As MySqlConnection
    Dim s As String
    ''' <summary>
    ''' Holds the last statement sent through QueryInsert, either QueryUpdate, QueryDelete or
    ''' QueryProcedure.
    ''' </summary>
    Dim Line As String
    Dim delete As Boolean = False

    Sub New()

    End Sub

    Public Sub setConnecionString(sAux As String)

        s = sAux


    End Sub

    ''' <summary>
    ''' Returns False when creating or opening the connection throws, and the error is swallowed.
    ''' ExecuteQuerytAlter is the only caller here that checks the result; the others carry on and
    ''' let the command fail.
    ''' </summary>
    Private Function Connect()

        Try

            Cnx = New MySqlConnection
            Cnx.ConnectionString = s
            Cnx.Open()
        Catch ex As Exception

            Return False

        End Try
        Return True
    End Function

    Private Sub Close()

        Try
            Cnx.Close()
        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
        Cnx.Dispose()
    End Sub

    Private Function queryDataSet(ByVal Cadena As String, ByVal db As String) As DataSet
        Dim dtAux As New DataSet
        Connect()
        dtAux = ExecuteQueryDataSet(Cadena)
        Close()
        Return dtAux
    End Function

    Public Function queryDataTable(ByVal Cadena As String, ByVal db As String) As DataTable
        Dim dtAux As New DataTable
        Connect()
        dtAux = ExecuteQueryDataTable(Cadena)
        Close()

        Return dtAux
    End Function

    Public Function queryDataTable(ByVal Cadena As String) As DataTable
        Dim dtAux As New DataTable


        Connect()
        dtAux = ExecuteQueryDataTable(Cadena)
        Close()

        Return dtAux
    End Function



    ''' <summary>
    ''' Fills a single named table and returns the first one. On failure it shows the message and
    ''' returns a DataTable with no columns, whereas a query that merely matches no rows still
    ''' returns its column schema.
    ''' </summary>
    Private Function ExecuteQueryDataTable(ByVal strRealizarConsult As String) As DataTable

        Try
            Dim NuevoDatasetTabla As New DataSet
            Dim comando As New MySqlCommand(strRealizarConsult, Cnx)
            Dim adaptador As New MySqlDataAdapter(comando)
            adaptador.Fill(NuevoDatasetTabla, "NuevaTabla")
            comando.Dispose()


            Close()
            Return NuevoDatasetTabla.Tables(0)
        Catch ex As Exception

            MsgBox(ex.Message)
            Return New DataTable
        End Try


    End Function

    ''' <summary>
    ''' Fill without a table name names the result sets Table, Table1 and so on, one per result set
    ''' the statement returns. On failure an empty DataSet comes back after the message box.
    ''' </summary>
    Private Function ExecuteQueryDataSet(ByVal strRealizarConsult As String) As DataSet

        Try
            Dim NuevoDatasetTabla As New DataSet
            Dim comando As New MySqlCommand(strRealizarConsult, Cnx)
            Dim adaptador As New MySqlDataAdapter(comando)
            adaptador.Fill(NuevoDatasetTabla)
            comando.Dispose()

            Return NuevoDatasetTabla
        Catch ex As Exception

            MsgBox(ex.Message)

            Return New DataSet
        End Try


    End Function

    ''' <summary>
    ''' Appends into the caller's DataSet. Unlike the other helpers it neither closes the connection
    ''' nor catches errors, so a failure propagates to the caller.
    ''' </summary>
    Private Sub ExecuteQueryDataSet2(ByRef dts As DataSet, ByVal strRealizarConsult As String, ByVal db As String)
        Connect()
        Dim comando As New MySqlCommand(strRealizarConsult, Cnx)
        Dim adaptador As New MySqlDataAdapter(comando)
        adaptador.Fill(dts)
        comando.Dispose()
    End Sub

    ''' <summary>
    ''' Returns 1 on success and 0 on failure. A failed Connect returns 0 silently, while a failed
    ''' statement shows a message first. The affected-row count is discarded, so an UPDATE that
    ''' matches no rows still returns 1.
    ''' </summary>
    Public Function ExecuteQuerytAlter(ByVal strrealizarConsult As String) As Integer

        If Not Connect() Then

            Return 0
        End If

        Dim Result As Integer
        Dim comando As New MySqlCommand(strrealizarConsult, Cnx)
        Try
            comando.ExecuteNonQuery()
            Result = 1
        Catch ex As Exception
            MsgBox(ex.Message)
            Result = 0

        End Try
        comando.Dispose()


        Close()
        Return Result

    End Function

    ''' <summary>
    ''' Same 1/0 contract without any message box. The Connect result is ignored, so when the
    ''' connection cannot be opened ExecuteNonQuery throws inside the Try and the method returns 0.
    ''' </summary>
    Public Function ConsultWithOutAlerts(ByVal strrealizarConsult As String, Optional ByVal db As String = "") As Integer

        Connect()

        Dim Result As Integer
        Dim comando As New MySqlCommand(strrealizarConsult, Cnx)
        Try
            comando.ExecuteNonQuery()
            Result = 1
        Catch ex As Exception

            Result = 0

        End Try
        comando.Dispose()

        Close()
        Return Result
    End Function


    Public Sub UpdateDatasetToMysqlTable(ByVal myDS As DataSet, ByVal TableName As String)

        Dim CnxStr As String = s
        ' The SELECT only gives the command builder the table schema; generating UPDATE and DELETE
        ' commands needs a primary key in that table.
        Dim StrSql As String = "Select * from " + TableName + ";"
        Dim sqlConnection1 As New MySqlConnection(CnxStr)

        Using sqlConnection1
            sqlConnection1.Close()
            Try
                Dim sqlAdapter1 As New MySqlDataAdapter()
                sqlAdapter1.SelectCommand = New MySqlCommand(StrSql, sqlConnection1)


                'MySqlCommandBuilder (Represents an object of MySqlCommadBuilder Class)
                'CommandBuilders automatically generates SQL for single table updates. Whenever an instance of MySqlDataAdapater 
                'updates MySql database, it declares an instnace of MySqlCommandBuilder to generate required SQL statement automattically

                Dim cmdBuilder As MySqlCommandBuilder = New MySqlCommandBuilder(sqlAdapter1)

                ' OverwriteChanges makes the generated UPDATE and DELETE match rows by primary key
                ' alone. Changes made by others since the data was read are overwritten instead of
                ' raising a concurrency error.
                cmdBuilder.ConflictOption = ConflictOption.OverwriteChanges
                ' Update(DataSet) writes back the DataTable named Table, which is the name
                ' ExecuteQueryDataSet's Fill gives the first result set, so a DataSet from
                ' QueryViewDataSet fits.
                sqlAdapter1.Update(myDS)

            Catch ex As Exception
                Dim str As String = "Error: " + Convert.ToString(ex)
                Console.WriteLine(str)
                Throw
            Finally

                sqlConnection1.Close()
            End Try
        End Using
    End Sub

    Public Function QueryInsert(ByVal Query As String, Optional ByVal db As String = "") As Integer
        Line = Query
        Dim Result As Integer = ExecuteQuerytAlter(Line)
        Return Result
    End Function

    Public Function QueryUpdate(ByVal query As String, Optional ByVal db As String = "") As Integer
        Line = query ''o sea q conte con un where q si es que existe

        Dim result As Integer = ExecuteQuerytAlter(Line)
        Return result
    End Function

    Public Function QueryUpdate(ByVal Table As String, ByVal valor1 As String, ByVal Restriction As String, Optional ByVal db As String = "") As Integer

        ' Example: ("productos", "precio=10", "id=3") gives "update  productos set precio=10 where
        ' id=3". An empty Restriction leaves a dangling where, so the statement fails and the
        ' result is 0.
        Line = "update  " + Table + " set " + valor1 + " where " + Restriction
        Dim Result As Integer = ExecuteQuerytAlter(Line)
        Return Result

    End Function
    Public Function QueryDelete(ByVal query As String, Optional ByVal db As String = "") As Integer
        Dim Result As Integer
        delete = True
        Line = query
        Result = ExecuteQuerytAlter(Line)

        Return Result
    End Function

    Public Function QueryView(ByVal query As String, Optional ByVal db As String = "") As DataTable

        Return queryDataTable(query, db)

    End Function

    Public Function QueryViewDataSet(ByVal query As String, Optional ByVal db As String = "") As DataSet

        Return queryDataSet(query, db)

    End Function

    Public Function QueryProcedure(ByVal query As String, Optional ByVal db As String = "") As DataTable
        Line = query
        Return queryDataTable(Line, db)
    End Function


End Class
