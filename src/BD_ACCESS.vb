' Runs SQL against a Jet (Access) database file through OLE DB, opening a new connection for every
' public call and closing it when that call is done. Each public method takes the file from its db
' argument, or uses Connect's default path when db is empty. It then goes through Connect, one
' Execute helper and Close. All of them share the module field Cnx, so calls must not overlap.
' Most errors appear as message boxes, and non-query calls report 1 or 0.
Imports System
Imports System.Data.OleDb
Imports System.Data

Namespace Jet ' kept apart so the program's unqualified calls resolve to BD
Public Module BD_ACCESS
    '// Variables globales
    Dim Cnx As OleDb.OleDbConnection
    Dim s As String
    Dim Name As String
    Dim bd As String
    Dim Line As String
    Dim delete As Boolean = False

    Private Sub Connect(Optional db As String = "FileNotFound.mdb")
        '   Conexion
        '   Genera la conexxion a la base de datos
        'Proveedor Microsoft Ole Db para Preveedores        

        s = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & db
        Cnx = New OleDb.OleDbConnection(s)
        '   Gestionar las excepciones
        Open()

    End Sub

    Private Sub Open()
        '   Open status
        Try
            ' A failure here is only shown in a message box and leaves Cnx closed. ExecuteNonQuery
            ' then throws and the call returns 0, while Fill tries to open the connection again on
            ' its own.
            Cnx.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Function GetConexion() As OleDbConnection
        Return Cnx
    End Function

    Private Sub Close()
        '   Liberar todos los recursos de la memoria
        Try
            Cnx.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox(ex.ToString)
        End Try

        ' Dispose runs even if Close failed, so Cnx is never reused without another Connect.
        Cnx.Dispose()
    End Sub

    Function queryDataSet(ByVal Cadena As String, db As String) As DataSet
        Dim ds As New DataSet
        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If
        Try
            ' ExecuteQueryDataSet has no handler, so query errors reach the caller, but the
            ' Finally block still closes the connection.
            ds = ExecuteQueryDataSet(Cadena)
        Finally
            Close()
        End Try
        Return ds
    End Function

    Function queryDataTable(ByVal Cadena As String, db As String) As DataTable
        Dim dt As New DataTable
        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If
        ' ExecuteQueryDataTable shows any error and returns an empty DataTable instead, so this
        ' caller never sees an exception. It also closes Cnx before returning.
        dt = ExecuteQueryDataTable(Cadena)
        Close()
        Return dt
    End Function

    Private Function ExecuteQueryDataTable(ByVal strRealizarConsult As String) As DataTable

        Try
            Dim dts As New DataSet
            Dim cmdQuery As New OleDbCommand(strRealizarConsult, Cnx)
            Dim adaptador As New OleDbDataAdapter(cmdQuery)
            adaptador.Fill(dts, "NuevaTabla")
            cmdQuery.Dispose()
            Close()
            Return dts.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return New DataTable
        End Try
    End Function

    Private Function ExecuteQueryDataSet(ByVal strRealizarConsult As String) As DataSet
        Dim dts As New DataSet
        Dim cmdQuery As New OleDbCommand(strRealizarConsult, Cnx)
        Dim adaptador As New OleDbDataAdapter(cmdQuery)
        adaptador.Fill(dts)
        cmdQuery.Dispose()
        Return dts
    End Function

    Private Sub ExecuteQueryDataSet2(ByRef dts As DataSet, ByVal strRealizarConsult As String, db As String)

        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If

        Dim cmdQuery As New OleDbCommand(strRealizarConsult, Cnx)
        Dim adaptador As New OleDbDataAdapter(cmdQuery)
        Try
            ' Fill adds to the caller's DataSet rather than replacing it, so repeated calls append
            ' rows to its existing default-named table.
            adaptador.Fill(dts)
        Finally
            cmdQuery.Dispose()
            Close()
        End Try

    End Sub

    Function ExecuteQuerytAlter(strrealizarConsult As String, db As String) As Int32
        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If

        Dim result As Int32
        Dim cmd As New OleDbCommand(strrealizarConsult, Cnx)
        Try
            cmd.ExecuteNonQuery()
            ' 1 only means that no exception was thrown. An UPDATE or DELETE that matches no rows
            ' still returns 1.
            result = 1
        Catch ex As Exception
            MsgBox(ex.Message)
            result = 0
        End Try
        cmd.Dispose()
        Close()
        Return result
    End Function

    Function ConsultWithOutAlerts(strrealizarConsult As String, Optional db As String = "") As Int32

        If db = "" Then
            Connect()
        Else
            Connect(db)
        End If

        Dim result As Int32
        Dim cmd As New OleDbCommand(strrealizarConsult, Cnx)
        Try
            cmd.ExecuteNonQuery()
            result = 1
        Catch ex As Exception
            ' Uses the same 1 and 0 codes as ExecuteQuerytAlter, but the error is not shown to the
            ' user.
            result = 0
        End Try
        cmd.Dispose()
        Close()
        Return result
    End Function

    Function QueryInsert(Query As String, Optional db As String = "") As Int32
        Line = Query
        Return ExecuteQuerytAlter(Line, db)
    End Function

    Function QueryUpdate(query As String, Optional db As String = "") As Int32
        Line = query
        Return ExecuteQuerytAlter(Line, db)
    End Function

    Function QueryDelete(query As String, Optional db As String = "") As Int32
        delete = True
        Line = query
        Return ExecuteQuerytAlter(Line, db)
    End Function

    Function QueryView(query As String, Optional db As String = "") As DataTable
        Return queryDataTable(query, db)
    End Function

    Function QueryViewDataSet(query As String, Optional db As String = "") As DataSet
        Return queryDataSet(query, db)
    End Function

    Sub QueryDataSet2(ByRef dts As DataSet, query As String, Optional db As String = "")
        ExecuteQueryDataSet2(dts, query, db)
    End Sub

    Function QueryProcedure(query As String, Optional db As String = "") As DataTable
        Line = query
        Return queryDataTable(Line, db)
    End Function

End Module
End Namespace
