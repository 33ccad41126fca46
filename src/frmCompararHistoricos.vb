' Builds a column-by-column change history for one OUTL record. On load, a combo box is filled
' from OUTL. On click, the code finds the column names shared by OUTL and OUTL_HISTORIC and unions
' the record's current row, stamped with now(), with its historic rows ordered by Fecha. It then
' drops every column whose value is the same across consecutive rows, so the grid shows only
' changing fields.
Imports MySql.Data.MySqlClient

Public Class frmCompararHistoricos

    Private Sub frmCompararHistoricos_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each result row pairs ID with a label of OUTL_ID, followed by " / OUTL_NAME" only when
        ' the name is not null.
        Dim dt_outl As DataTable = BD.QueryView("select ID, cast( concat(OUTL_ID,  if(OUTL_NAME is null, '', concat(' / ' ,OUTL_NAME))) as char) as name from OUTL order by OUTL_ID")
        Utilities.FillComboBox(ComboBox1, dt_outl, False, "")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Using "limit 0" returns no rows, only column schemas, which is all the matching loop
        ' needs.
        Dim dt_Historic As DataTable = BD.QueryView("select * from OUTL_HISTORIC limit 0")
        Dim dt_CurrentOutl As DataTable = BD.QueryView("Select * from OUTL limit 0")
        Dim sColNotFount As String = ""
        Dim consultaCurrent As String = "  "
        Dim consultaHistoric As String = "  "

        For Each colHistoric As DataColumn In dt_Historic.Columns
            Dim fuelEncontrado As Boolean = False
            For Each colCurrent As DataColumn In dt_CurrentOutl.Columns
                If colHistoric.ColumnName = colCurrent.ColumnName Then
                    consultaCurrent = consultaCurrent + colCurrent.ColumnName + ","
                    consultaHistoric = consultaHistoric + colHistoric.ColumnName + ","
                    fuelEncontrado = True
                    ' Removing the matched column shortens the search for later columns; Exit For
                    ' follows immediately, so the altered collection is never enumerated again.
                    dt_CurrentOutl.Columns.Remove(colCurrent.ColumnName)
                    Exit For
                End If
            Next
            If fuelEncontrado = False Then sColNotFount = sColNotFount + colHistoric.ColumnName + "     "
        Next


        ' This drops the trailing comma. With no shared columns, it removes one of the two leading
        ' spaces.
        consultaCurrent = consultaCurrent.Substring(0, consultaCurrent.Length - 1)
        consultaHistoric = consultaHistoric.Substring(0, consultaHistoric.Length - 1)

        Dim dt_result As DataTable = BD.QueryView("select now() as Fecha, " + consultaCurrent + " from OUTL where ID=" & ComboBox1.SelectedValue & " union select Fecha," + consultaHistoric + " from OUTL_HISTORIC where ID=" & ComboBox1.SelectedValue & " order by Fecha")


        Dim iCol As Integer = 0
        ' A While loop is used because RemoveAt shifts later columns left. For columns A, B, C
        ' with A constant, A is removed and B is then checked at index 0.
        While iCol < dt_result.Columns.Count
            Dim bEtodosIguales As Boolean = True
            ' With fewer than two rows this loop never runs, so every column, Fecha included,
            ' counts as unchanged and is removed.
            For iRow = 0 To dt_result.Rows.Count - 2 Step 1
                If Not Class1.NZ(dt_result.Rows(iRow)(iCol), "0").ToString = Class1.NZ(dt_result.Rows(iRow + 1)(iCol), "0").ToString Then
                    bEtodosIguales = False
                    Exit For
                End If
            Next
            If bEtodosIguales Then
                dt_result.Columns.RemoveAt(iCol)
                dt_result.AcceptChanges()
            Else
                iCol = iCol + 1
            End If
        End While

        DataGridView1.DataSource = dt_result
    End Sub

    ''' <summary>
    ''' Returns the rows of First that have no row in Second matching on every column by position; a
    ''' relation is built with First's columns as parent and Second's as child, without constraints.
    ''' </summary>
    Public Shared Function Difference(
    First As DataTable, Second As DataTable) As DataTable
        'Create Empty Table
        Dim ResultDt As New DataTable()
        Using ds As New DataSet()
            'Add tables
            ds.Tables.AddRange(New DataTable() {First.Copy(),
        Second.Copy()})
            Dim c1(ds.Tables(0).Columns.Count - 1) As DataColumn
            For i As Integer = 0 To c1.Length - 1
                c1(i) = ds.Tables(0).Columns(i)
            Next
            Dim c2(ds.Tables(1).Columns.Count - 1) As DataColumn
            For i As Integer = 0 To c2.Length - 1
                c2(i) = ds.Tables(1).Columns(i)
            Next
            'Get Difference
            Dim Rel As New DataRelation(String.Empty, c1, c2, False)
            ds.Relations.Add(Rel)
            For i As Integer = 0 To First.Columns.Count - 1
                ResultDt.Columns.Add(First.Columns(i).ColumnName,
           First.Columns(i).DataType)
            Next
            ResultDt.BeginLoadData()
            For Each Row As DataRow In ds.Tables(0).Rows
                Dim ChildRows As DataRow() = Row.GetChildRows(Rel)
                ' A row without child rows has no full match in Second, so it is loaded into the
                ' result.
                If ChildRows Is Nothing OrElse ChildRows.Length = 0 Then _
               ResultDt.LoadDataRow(Row.ItemArray, True)
            Next
            ResultDt.EndLoadData()
        End Using
        Return ResultDt
    End Function

End Class
