' Stand-in for MySqlBackup.NET (its served package targets another connector): writes a SQL dump of
' tables (CREATE TABLE when asked, then INSERT statements) through the caller's MySqlCommand.
' Its class sits in MySql.Data.MySqlClient, as the caller (BD.vb) names it with that import only.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace MySql.Data.MySqlClient

    Public Class ExportInformations
        Public Property ExportTableStructure As Boolean = True
        ''' <summary>Table name to the SELECT whose rows are exported; when empty, every table, all rows.</summary>
        Public Property TablesToBeExportedDic As New Dictionary(Of String, String)
    End Class

    Public Class MySqlBackup
        Implements IDisposable

        Private ReadOnly _cmd As MySqlCommand

        Public ReadOnly Property ExportInfo As New ExportInformations()

        Public Sub New(cmd As MySqlCommand)
            _cmd = cmd
        End Sub

        Public Sub ExportToFile(filePath As String)
            Dim tables As New Dictionary(Of String, String)
            If ExportInfo.TablesToBeExportedDic IsNot Nothing AndAlso ExportInfo.TablesToBeExportedDic.Count > 0 Then
                For Each kv In ExportInfo.TablesToBeExportedDic
                    tables(kv.Key) = kv.Value
                Next
            Else
                ' Every name SHOW TABLES lists is dumped through SHOW CREATE TABLE and a SELECT.
                ' MySqlBackup.NET also exports stored routines, triggers and events, which this
                ' stub leaves out.
                For Each name As String In ReadColumn("SHOW TABLES", 0)
                    tables(name) = "SELECT * FROM `" & name & "`;"
                Next
            End If

            Using w As New StreamWriter(filePath, False, New UTF8Encoding(False))
                w.WriteLine("-- Dump written by the MySqlBackup stand-in, " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
                w.WriteLine("SET FOREIGN_KEY_CHECKS=0;")
                For Each kv In tables
                    If ExportInfo.ExportTableStructure Then
                        w.WriteLine("DROP TABLE IF EXISTS `" & kv.Key & "`;")
                        w.WriteLine(ReadColumn("SHOW CREATE TABLE `" & kv.Key & "`", 1)(0) & ";")
                    End If
                    _cmd.CommandText = kv.Value
                    Using rd As MySqlDataReader = _cmd.ExecuteReader()
                        Dim cols As New List(Of String)
                        For i As Integer = 0 To rd.FieldCount - 1
                            cols.Add("`" & rd.GetName(i) & "`")
                        Next
                        Dim head As String = "INSERT INTO `" & kv.Key & "` (" & String.Join(",", cols) & ") VALUES ("
                        While rd.Read()
                            Dim vals As New List(Of String)
                            For i As Integer = 0 To rd.FieldCount - 1
                                vals.Add(SqlValue(rd.GetValue(i)))
                            Next
                            ' This writes one INSERT statement per row, whereas MySqlBackup.NET by
                            ' default packs many rows into each INSERT, up to a length limit.
                            w.WriteLine(head & String.Join(",", vals) & ");")
                        End While
                    End Using
                Next
                w.WriteLine("SET FOREIGN_KEY_CHECKS=1;")
            End Using
        End Sub

        Private Function ReadColumn(sql As String, column As Integer) As List(Of String)
            Dim result As New List(Of String)
            _cmd.CommandText = sql
            Using rd As MySqlDataReader = _cmd.ExecuteReader()
                While rd.Read()
                    result.Add(rd.GetString(column))
                End While
            End Using
            Return result
        End Function

        Private Shared Function SqlValue(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return "NULL"
            If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
            If TypeOf v Is DateTime Then Return "'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
            If TypeOf v Is TimeSpan Then Return "'" & CType(v, TimeSpan).ToString() & "'"
            If TypeOf v Is Byte() Then
                Dim b As Byte() = CType(v, Byte())
                Return If(b.Length = 0, "''", "0x" & BitConverter.ToString(b).Replace("-", ""))
            End If
            If TypeOf v Is Double OrElse TypeOf v Is Single Then Return CType(v, IFormattable).ToString("R", CultureInfo.InvariantCulture)
            If TypeOf v Is IConvertible AndAlso TypeOf v IsNot String AndAlso TypeOf v IsNot Char Then
                Return CType(v, IConvertible).ToString(CultureInfo.InvariantCulture)
            End If
            Return "'" & v.ToString().Replace("\", "\\").Replace("'", "''").Replace(vbCr, "\r").Replace(vbLf, "\n").Replace(ChrW(0), "\0") & "'"
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
