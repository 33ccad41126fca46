''' <summary>
''' Loads rows from a query typed into the form into a grid, fills in their address fields by
''' reverse-geocoding each row's coordinates through GMap.NET's Google provider, and writes the
''' edited fields back to the OUTL table. Button3 has to run first, because the other handlers read
''' the grid's outl_id, laty_num, lonx_num, ADDRESS, Municipio, Departamento and Changed columns.
''' Button1 walks the rows whose Changed is 0 and passes the first non-empty placemark address to
''' set_, which parses it into that row and sets Changed to 1. Button2 then saves each row flagged 1
''' and clears the flag, so the Changed column is the state that links the three steps.
''' </summary>
Public Class frmGoogleAddress
    ''' <summary>
    ''' Finds the first row whose outl_id matches and splits the address on commas. ADDRESS gets the
    ''' first part, but only if it is empty. Departamento gets the second-to-last part and Municipio
    ''' the third-to-last. For "A, B, C, D" that gives Departamento " C" and Municipio " B". With
    ''' three parts only Departamento is set, to " B". The leading spaces are removed when the row
    ''' is saved.
    ''' </summary>
    Public Sub set_(address As String, outl_id As Integer)

        For r = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(r).Cells("outl_id").Value = outl_id Then

                DataGridView1.Rows(r).Cells("GOOGLE_ADDRESS").Value = address

                Dim arrSplit() As String
                arrSplit = address.Split(",")
                If arrSplit.Length > 0 Then
                    If DataGridView1.Rows(r).Cells("ADDRESS").Value.ToString.Length = 0 Then
                        DataGridView1.Rows(r).Cells("ADDRESS").Value = arrSplit(0)

                    End If
                End If

                If arrSplit.Length > 3 Then
                    DataGridView1.Rows(r).Cells("Departamento").Value = arrSplit(arrSplit.Length - 2)
                    DataGridView1.Rows(r).Cells("Municipio").Value = arrSplit(arrSplit.Length - 3)
                ElseIf arrSplit.Length > 2 Then
                    DataGridView1.Rows(r).Cells("Departamento").Value = arrSplit(arrSplit.Length - 2)
                End If

                ' Flags the row so that Button1 skips it and Button2 saves it.
                DataGridView1.Rows(r).Cells("changed").Value = 1

                Exit For
            End If
        Next
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim sentencia As String = TextBox1.Text
            Dim dt = BD.queryDataSet(sentencia)

            ' Clearing the columns first lets the grid rebuild them from the new table's schema.
            DataGridView1.Columns.Clear()
            DataGridView1.DataSource = dt.Tables(0)

            With DataGridView1
                For columnIndex As Integer = 0 To .ColumnCount - 1
                    If Not .Columns(columnIndex).ValueType Is Nothing Then
                        ' Integer columns get thousands grouping. Double and Decimal columns get
                        ' two decimals, except laty_num and lonx_num, which keep their full
                        ' precision.
                        If .Columns(columnIndex).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(columnIndex).DefaultCellStyle.Format = "###,###,###"
                        ElseIf (.Columns(columnIndex).ValueType.Name = "Double" Or .Columns(columnIndex).ValueType.Name = "Decimal") And .Columns(columnIndex).Name.ToUpper <> "LATY_NUM" And .Columns(columnIndex).Name.ToUpper <> "LONX_NUM" Then
                            .Columns(columnIndex).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        Me.Text = "Comenzando..."

        For r = 0 To DataGridView1.Rows.Count - 1

            If DataGridView1.Rows(r).Cells("Changed").Value = 0 Then

                Dim objects(3) As Object
                objects(0) = DataGridView1.Rows(r).Cells("laty_num").Value
                objects(1) = DataGridView1.Rows(r).Cells("lonx_num").Value
                objects(2) = DataGridView1.Rows(r).Cells("outl_id").Value

                Dim states As List(Of GMap.NET.Placemark) = Nothing

                ' Reverse-geocodes the row's latitude and longitude, and states receives the
                ' placemarks found.
                Dim st As GMap.NET.GeoCoderStatusCode = GMap.NET.MapProviders.GMapProviders.GoogleMap.GetPlacemarks(New GMap.NET.PointLatLng(DataGridView1.Rows(r).Cells("laty_num").Value, DataGridView1.Rows(r).Cells("lonx_num").Value),
                                       states)

                If st = GMap.NET.GeoCoderStatusCode.OK AndAlso states IsNot Nothing Then

                    Dim count As Integer = 0
                    For Each GooglePlacemark As GMap.NET.Placemark In states

                        If Not String.IsNullOrEmpty(GooglePlacemark.Address) Then

                            ' Only the first placemark with a non-empty address is applied to the
                            ' row.
                            If count = 0 Then

                                Call set_(Convert.ToString(GooglePlacemark.Address), DataGridView1.Rows(r).Cells("outl_id").Value)

                            End If

                            count += 1
                        End If

                    Next
                End If

                ' Progress is shown as a share of the last row index: with 5 rows, r = 2 shows
                ' 50%.
                Me.Text = ((r / (DataGridView1.Rows.Count - 1)) * 100).ToString + "%"


                Dim now = DateAndTime.Now()
                now.AddSeconds(1.0 / (24 * 60 * 60))


                now = DateAndTime.Now()
                now = now.AddSeconds(1.0 / (24 * 60 * 60))


                ' Waits about five seconds between lookups, while DoEvents keeps the form
                ' responsive.
                Dim final As DateTime = now.AddSeconds(5)
                While (DateAndTime.Now > final) = False
                    Application.DoEvents()
                End While

            End If

        Next
        Me.Text = "Termino.."

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        For x = 0 To DataGridView1.Rows.Count - 1
            ' Changed may hold a number or text, so both forms of 1 are accepted.
            If DataGridView1.Rows(x).Cells("Changed").Value = 1 Or DataGridView1.Rows(x).Cells("Changed").Value = "1" Then

                BD.QueryUpdate("update OUTL set ADDRESS='" & SqlText(DataGridView1.Rows(x).Cells("ADDRESS").Value.ToString.Trim) & "', Municipio='" & SqlText(DataGridView1.Rows(x).Cells("Municipio").Value.ToString.Trim.ToUpper) & "',Departamento='" & SqlText(DataGridView1.Rows(x).Cells("Departamento").Value.ToString.Trim.ToUpper) & "' where OUTL_ID=" & DataGridView1.Rows(x).Cells("OUTL_ID").Value)
                ' Resetting the flag stops a second save from writing the row again.
                DataGridView1.Rows(x).Cells("Changed").Value = 0

            End If
        Next
        MsgBox("Done!")
    End Sub

    Private Function SqlText(value As String) As String
        ' Doubles backslashes and single quotes so that the value can sit inside a quoted SQL
        ' literal.
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function


    Private Sub frmGoogleAddress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
