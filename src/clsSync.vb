' Copies rows of the OUTL table between two databases in either direction: one reached through BD
' and one through a BDindependent connection that the constructor configures. Each direction loads
' both tables whole, matches rows by ID, updates a target row only when the source LAST_MODIFIED
' is later, and inserts source rows whose ID is absent from the target. The SQL text is assembled
' column by column from each DataColumn's type name, so every source column must also exist in the
' target table. Both methods ask for confirmation first and finish by showing a count of the
' statements they sent.
Imports MySql.Data.MySqlClient
Imports System.Globalization

Public Class clsSync
    ''' <summary>
    ''' The connection the constructor configures; in each sync direction it is the side opposite
    ''' BD.
    ''' </summary>
    Dim bdaux As BDindependent
    Public Sub New()
        ' The database name defaults to BD.getname upper-cased; the two checks below replace it
        ' for two specific names, so they must run after this default.
        bdaux = New BDindependent
        bdaux.setConnecionString("Data Source=" & My.Settings.DefaultBDsource & ";uid=sync_user;Password=YOUR_PASSWORD;Database=" & BD.getname.ToString.ToUpper & ";default command timeout=30000;Port=3306;character set=utf8;Connection Timeout=60;")

        ' When the upper-cased name matches, a database name whose case or text differs from the
        ' default is used instead.
        If BD.getname.ToString.ToUpper = "PUERTO RICO" Then
            bdaux.setConnecionString("Data Source=" & My.Settings.DefaultBDsource & ";uid=sync_user;Password=YOUR_PASSWORD;Database=Puerto Rico;default command timeout=30000;Port=3306;character set=utf8;Connection Timeout=60;")
        End If

        If BD.getname.ToString.ToUpper = "DORTAVEX" Then
            bdaux.setConnecionString("Data Source=" & My.Settings.DefaultBDsource & ";uid=sync_user;Password=YOUR_PASSWORD;Database=DORTAVEX1;default command timeout=30000;Port=3306;character set=utf8;Connection Timeout=60;")
        End If
    End Sub

    ''' <summary>
    ''' Pushes rows from BD's OUTL into bdaux's OUTL. Answering No exits before either database is
    ''' touched.
    ''' </summary>
    Public Sub localToOnline()
        Dim msj = MsgBox("are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, " sync ")
        If msj = MsgBoxResult.No Then Exit Sub


        ' Both tables are loaded in full, so the ID matching below runs in memory against dtl.
        Dim dt As DataTable = BD.QueryView("select * from OUTL")
        Dim dtl As DataTable = bdaux.QueryView("Select * from OUTL", "")

        ' i counts each UPDATE and INSERT sent, not the rows the target database reports as
        ' changed.
        Dim i As Integer = 0
        For Each r As DataRow In dt.Rows
            Dim find = False
            ' Every target row with this ID is compared; if several share the ID, each can trigger
            ' its own UPDATE with the same WHERE clause.
            For Each row As DataRow In dtl.Select("(ID=" & r("ID") & ")")
                find = True
                ' For a null LAST_MODIFIED on either side, NZ gets a date one year before today as
                ' its second argument. The comparison is strict, so equal timestamps leave the
                ' target row untouched.
                If NZ(r("LAST_MODIFIED"), Today.AddYears(-1)) > NZ(row("LAST_MODIFIED"), Today.AddYears(-1)) Then
                    Dim sql = "update OUTL set "
                    For Each a As DataColumn In dt.Columns
                        ' Select Case True runs the first case whose test holds, matching
                        ' substrings of the .NET type name; for example, System.Int32,
                        ' System.UInt64 and System.Byte all take the first branch.
                        Select Case True
                            Case (a.DataType.ToString.Contains("Int") Or a.DataType.ToString.Contains("Byte"))
                                sql += "`" & a.ColumnName & "`=" & NZ(r(a.ColumnName), 0) & ","
                            Case (a.DataType.ToString.Contains("Double") Or a.DataType.ToString.Contains("Decimal"))
                                sql += "`" & a.ColumnName & "`='" & NZ(r(a.ColumnName), 0) & "',"
                            Case (a.DataType.ToString.Contains("Double") Or a.DataType.ToString.Contains("Single"))
                                sql += "`" & a.ColumnName & "`='" & NZ(r(a.ColumnName), 0) & "',"
                            Case a.DataType.ToString.Contains("String")
                                ' Strings are escaped with MySqlHelper.EscapeString and quoted;
                                ' for a null, NZ gets an empty string as its second argument.
                                sql += "`" & a.ColumnName & "`='" & MySqlHelper.EscapeString(CStr(NZ(r(a.ColumnName), ""))) & "',"
                            Case a.DataType.ToString.Contains("DateTime")
                                ' A null DateTime becomes SQL NULL in an update, unlike the insert
                                ' path below.
                                If IsDBNull(r(a.ColumnName)) Then
                                    sql += "`" & a.ColumnName & "`=NULL,"
                                Else
                                    sql += "`" & a.ColumnName & "`='" & AssembleDateTime(r(a.ColumnName)) & "',"
                                End If
                            Case Else
                                ' A column of any other type only shows a message and adds nothing
                                ' to the SET list.
                                MsgBox("no esta seteado este tipo de columna")
                        End Select
                    Next
                    ' Drops the comma left by the last column, so "update OUTL set `A`=1,`B`='x',"
                    ' becomes "update OUTL set `A`=1,`B`='x'".
                    sql = sql.Substring(0, sql.Length - 1)
                    sql += " where ID=" & r("ID")
                    bdaux.QueryUpdate(sql, "")
                    i += 1
                End If
            Next
            ' No target row has this ID, so an INSERT is built from every source column.
            If Not find Then
                ' sqlF collects backquoted column names and sqlv the matching values; both grow in
                ' the same loop, so their positions line up.
                Dim sqlF = " insert into OUTL ("
                Dim sqlv = "  "
                For Each a As DataColumn In dt.Columns
                    sqlF += "`" & a.ColumnName & "`,"
                    Select Case True
                        Case (a.DataType.ToString.Contains("Int") Or a.DataType.ToString.Contains("Byte"))
                            sqlv += NZ(r(a.ColumnName), 0) & ","
                        Case (a.DataType.ToString.Contains("Double") Or a.DataType.ToString.Contains("Decimal"))
                            ' Invariant-culture formatting keeps the decimal separator a period
                            ' whatever the machine's locale.
                            sqlv += Convert.ToString(NZ(r(a.ColumnName), 0), CultureInfo.InvariantCulture) & ","
                        Case a.DataType.ToString.Contains("Single")
                            sqlv += Convert.ToString(NZ(r(a.ColumnName), 0), CultureInfo.InvariantCulture) & ","
                        Case a.DataType.ToString.Contains("String")
                            sqlv += "'" & MySqlHelper.EscapeString(CStr(NZ(r(a.ColumnName), ""))) & "',"
                        Case a.DataType.ToString.Contains("DateTime")
                            ' For a null DateTime on insert, NZ gets Now as its second argument.
                            sqlv += "'" & AssembleDateTime(NZ(r(a.ColumnName), Now)) & "',"
                        Case Else
                            MsgBox("no esta seteado este tipo de columna")
                            sqlF = sqlF.Substring(0, sqlF.Length - a.ColumnName.Length - 3)
                    End Select
                Next
                ' Trims the final comma from each list and joins them into "insert into OUTL
                ' (`A`,`B`) values (  1,'x')".
                sqlF = sqlF.Substring(0, sqlF.Length - 1) & ") values ( "
                sqlv = sqlv.Substring(0, sqlv.Length - 1) & ")"
                bdaux.QueryInsert(sqlF & " " & sqlv, "")
                i += 1
            End If

        Next

        MsgBox("Sync Modifications:" & i)

    End Sub

    ''' <summary>
    ''' Mirrors localToOnline with the roles swapped: bdaux's OUTL is the source and BD's OUTL the
    ''' target, using the same ID matching and LAST_MODIFIED rule.
    ''' </summary>
    Public Sub OnlineToLocal()
        Dim msj = MsgBox("are you sure?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, " sync ")
        If msj = MsgBoxResult.No Then Exit Sub

        Dim dt As DataTable = bdaux.QueryView("select * from OUTL", "")
        Dim dtl As DataTable = BD.QueryView("Select * from OUTL")

        Dim i As Integer = 0
        For Each r As DataRow In dt.Rows
            Dim find = False
            For Each row As DataRow In dtl.Select("(ID=" & r("ID") & ")")
                find = True
                If NZ(r("LAST_MODIFIED"), Today.AddYears(-1)) > NZ(row("LAST_MODIFIED"), Today.AddYears(-1)) Then
                    Dim sql = "update OUTL set "
                    For Each a As DataColumn In dt.Columns
                        Select Case True
                            Case (a.DataType.ToString.Contains("Int") Or a.DataType.ToString.Contains("Byte"))
                                ' Unlike the push direction, column names here are not enclosed in
                                ' backquotes.
                                sql += a.ColumnName & "=" & NZ(r(a.ColumnName), 0) & ","
                            Case (a.DataType.ToString.Contains("Double") Or a.DataType.ToString.Contains("Decimal") Or a.DataType.ToString.Contains("Single"))
                                sql += a.ColumnName & "='" & NZ(r(a.ColumnName), 0) & "',"
                            Case a.DataType.ToString.Contains("String")
                                sql += a.ColumnName & "='" & MySqlHelper.EscapeString(CStr(NZ(r(a.ColumnName), ""))) & "',"
                            Case a.DataType.ToString.Contains("DateTime")
                                If IsDBNull(r(a.ColumnName)) Then
                                    sql += a.ColumnName & "=NULL,"
                                Else
                                    sql += a.ColumnName & "='" & AssembleDateTime(r(a.ColumnName)) & "',"
                                End If
                            Case Else
                                MsgBox("no esta seteado este tipo de columna")
                        End Select
                    Next
                    sql = sql.Substring(0, sql.Length - 1)
                    sql += " where ID=" & r("ID")
                    BD.QueryUpdate(sql)
                    i += 1
                End If
            Next
            If Not find Then
                Dim sqlF = " insert into OUTL ("
                Dim sqlv = "  "
                For Each a As DataColumn In dt.Columns
                    sqlF += a.ColumnName & ","
                    Select Case True
                        Case (a.DataType.ToString.Contains("Int") Or a.DataType.ToString.Contains("Byte"))
                            sqlv += NZ(r(a.ColumnName), 0) & ","
                        Case (a.DataType.ToString.Contains("Double") Or a.DataType.ToString.Contains("Decimal") Or a.DataType.ToString.Contains("Single"))
                            sqlv += NZ(r(a.ColumnName), 0) & ","
                        Case a.DataType.ToString.Contains("String")
                            ' String values are escaped and quoted exactly as in the push
                            ' direction.
                            sqlv += "'" & MySqlHelper.EscapeString(CStr(NZ(r(a.ColumnName), ""))) & "',"
                        Case a.DataType.ToString.Contains("DateTime")
                            sqlv += "'" & AssembleDateTime(NZ(r(a.ColumnName), Now)) & "',"
                        Case Else
                            MsgBox("no esta seteado este tipo de columna")
                            sqlF = sqlF.Substring(0, sqlF.Length - a.ColumnName.Length - 1)
                    End Select
                Next
                sqlF = sqlF.Substring(0, sqlF.Length - 1) & ") values ( "
                sqlv = sqlv.Substring(0, sqlv.Length - 1) & ")"
                BD.QueryInsert(sqlF & " " & sqlv)
                i += 1
            End If

        Next

        ' The count shown is the number of UPDATE and INSERT statements sent to BD.
        MsgBox("Sync Modifications:" & i)

    End Sub
End Class
