' Writes every table of a DataSet as a sheet of an Excel 2003 XML workbook (opens in Excel as .xls).
Public Class FastExportingMethod
    ''' <summary>
    ''' Streams each DataTable as a SpreadsheetML worksheet, with a header row of column names
    ''' followed by one row per DataRow. Every written value passes through esc, which turns DBNull
    ''' and Nothing into an empty string and escapes XML special characters. Numeric cells are
    ''' formatted with the invariant culture, so their decimal separator is a period whatever the
    ''' machine's locale.
    ''' </summary>
    Public Shared Sub ExportToExcel(ds As DataSet, fileName As String)
        Dim esc = Function(v As Object) System.Security.SecurityElement.Escape(If(IsDBNull(v) OrElse v Is Nothing, "", v.ToString))
        Using w As New System.IO.StreamWriter(fileName, False, System.Text.Encoding.UTF8)
            w.WriteLine("<?xml version=""1.0""?><Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
            For Each tb As DataTable In ds.Tables
                w.WriteLine("<Worksheet ss:Name=""" & esc(tb.TableName) & """><Table><Row>")
                For Each c As DataColumn In tb.Columns
                    w.Write("<Cell><Data ss:Type=""String"">" & esc(c.ColumnName) & "</Data></Cell>")
                Next
                w.WriteLine("</Row>")
                For Each r As DataRow In tb.Rows
                    w.Write("<Row>")
                    For Each c As DataColumn In tb.Columns
                        ' String and Boolean values never become Number cells, even when IsNumeric
                        ' would accept them, so text such as "007" keeps its leading zeros.
                        Dim isNum As Boolean = Not IsDBNull(r(c)) AndAlso TypeOf r(c) IsNot String AndAlso TypeOf r(c) IsNot Boolean AndAlso IsNumeric(r(c))
                        w.Write("<Cell><Data ss:Type=""" & If(isNum, "Number", "String") & """>" & esc(If(isNum, CDbl(r(c)).ToString(Globalization.CultureInfo.InvariantCulture), r(c))) & "</Data></Cell>")
                    Next
                    w.WriteLine("</Row>")
                Next
                w.WriteLine("</Table></Worksheet>")
            Next
            w.WriteLine("</Workbook>")
        End Using
    End Sub
End Class
