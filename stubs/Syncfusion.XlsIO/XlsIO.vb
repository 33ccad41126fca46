' Stand-in for Syncfusion.XlsIO (not served here): ExcelEngine, workbooks, worksheets and ranges kept in a
' ClosedXML workbook; SaveAs writes a real .xlsx (whatever the file's extension), Open reads one.
' Also Syncfusion.CompoundFile.XlsIO.LockShareViolationException and the WorksheetView the grid export casts to.
Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing
Imports System.IO
Imports ClosedXML.Excel

Namespace Syncfusion.CompoundFile.XlsIO
    ''' Thrown when the file to save is held open by another program.
    Public Class LockShareViolationException
        Inherits IOException
        Public Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class
End Namespace

Namespace Syncfusion.XlsIO

    Public Enum ExcelVersion
        Excel97to2003
        Excel2007
        Excel2010
        Excel2013
        Excel2016
        Xlsx
    End Enum

    Public Enum ExcelSaveType
        SaveAsXLS
        SaveAsTemplate
    End Enum

    Public Interface IFont
        Property Bold As Boolean
        Property Size As Double
        Property RGBColor As Color
    End Interface

    Public Interface IStyle
        ReadOnly Property Font As IFont
        Property NumberFormat As String
        Property Color As Color
    End Interface

    Public Interface IRange
        Property Value As String
        Property Text As String
        Property Number As Double
        Property Value2 As Object
        ReadOnly Property CellStyle As IStyle
        Property NumberFormat As String
    End Interface

    Public Interface IWorksheet
        Property Name As String
        ReadOnly Property Range(address As String) As IRange
        ReadOnly Property Range(row As Integer, column As Integer) As IRange
        ReadOnly Property Range(row As Integer, column As Integer, lastRow As Integer, lastColumn As Integer) As IRange
        Function ImportDataTable(table As DataTable, isFieldNameShown As Boolean, firstRow As Integer, firstColumn As Integer) As Integer
    End Interface

    Public Interface IWorksheets
        Inherits IEnumerable(Of IWorksheet)
        Default ReadOnly Property Item(index As Integer) As IWorksheet
        Default ReadOnly Property Item(name As String) As IWorksheet
        ReadOnly Property Count As Integer
    End Interface

    Public Interface IWorkbook
        Property Version As ExcelVersion
        ReadOnly Property Worksheets As IWorksheets
        Sub SaveAs(fileName As String)
        Sub SaveAs(fileName As String, saveType As ExcelSaveType)
        Sub Close()
    End Interface

    Public Interface IWorkbooks
        Function Create() As IWorkbook
        Function Create(sheetCount As Integer) As IWorkbook
        Function Open(fileName As String) As IWorkbook
    End Interface

    Public Interface IApplication
        ReadOnly Property Application As IApplication
        ReadOnly Property Workbooks As IWorkbooks
        Property DefaultVersion As ExcelVersion
    End Interface

    Public Class ExcelEngine
        Implements IDisposable
        Public ReadOnly Property Excel As IApplication = New Implementation.ApplicationImpl()
        ''' <summary>
        ''' Dispose does nothing in this stub, while Syncfusion's ExcelEngine.Dispose releases the
        ''' engine and the workbooks it opened.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace

Namespace Syncfusion.GridHelperClasses
    ''' The worksheet as the grid export code names it (every worksheet of a workbook is one).
    Public Interface WorksheetView
        Inherits Syncfusion.XlsIO.IWorksheet
    End Interface
End Namespace

Namespace Syncfusion.XlsIO.Implementation

    Public Class ApplicationImpl
        Implements IApplication, IWorkbooks
        Public Property DefaultVersion As ExcelVersion = ExcelVersion.Excel2013 Implements IApplication.DefaultVersion
        Public ReadOnly Property Application As IApplication Implements IApplication.Application
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property Workbooks As IWorkbooks Implements IApplication.Workbooks
            Get
                Return Me
            End Get
        End Property
        Public Function Create() As IWorkbook Implements IWorkbooks.Create
            Return Create(3)
        End Function
        Public Function Create(sheetCount As Integer) As IWorkbook Implements IWorkbooks.Create
            Dim wb As New XLWorkbook()
            For i = 1 To Math.Max(1, sheetCount) : wb.Worksheets.Add("Sheet" & i) : Next
            Return New WorkbookImpl(wb, DefaultVersion)
        End Function
        Public Function Open(fileName As String) As IWorkbook Implements IWorkbooks.Open
            ' ClosedXML reads the source again when saving, so the bytes stay open in memory.
            Return New WorkbookImpl(New XLWorkbook(New MemoryStream(File.ReadAllBytes(fileName))), DefaultVersion)
        End Function
    End Class

    Public Class WorkbookImpl
        Implements IWorkbook, IWorksheets
        Friend ReadOnly Book As XLWorkbook
        ''' <summary>
        ''' Version is stored but never read when saving, so a workbook set to Excel97to2003 still
        ''' gets .xlsx bytes, unlike Syncfusion, where this version picks the binary .xls format.
        ''' </summary>
        Public Property Version As ExcelVersion Implements IWorkbook.Version
        Friend Sub New(book As XLWorkbook, version As ExcelVersion)
            Me.Book = book : Me.Version = version
        End Sub
        Public ReadOnly Property Worksheets As IWorksheets Implements IWorkbook.Worksheets
            Get
                Return Me
            End Get
        End Property
        Default Public ReadOnly Property Item(index As Integer) As IWorksheet Implements IWorksheets.Item
            Get
                Return New WorksheetImpl(Book.Worksheet(index + 1))
            End Get
        End Property
        Default Public ReadOnly Property Item(name As String) As IWorksheet Implements IWorksheets.Item
            Get
                Return New WorksheetImpl(Book.Worksheet(name))
            End Get
        End Property
        Public ReadOnly Property Count As Integer Implements IWorksheets.Count
            Get
                Return Book.Worksheets.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator(Of IWorksheet) Implements IEnumerable(Of IWorksheet).GetEnumerator
            Return Book.Worksheets.Select(Function(w) CType(New WorksheetImpl(w), IWorksheet)).GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        ''' Writes the workbook as .xlsx; a file held open elsewhere gives LockShareViolationException.
        Public Sub SaveAs(fileName As String) Implements IWorkbook.SaveAs
            Dim ms As New MemoryStream()
            Book.SaveAs(ms)
            Try
                File.WriteAllBytes(fileName, ms.ToArray())
            Catch ex As IOException
                Throw New Syncfusion.CompoundFile.XlsIO.LockShareViolationException(ex.Message, ex)
            End Try
        End Sub
        ''' <summary>
        ''' saveType is ignored, so the output is the same .xlsx that SaveAs(fileName) writes,
        ''' whereas Syncfusion writes a template file for SaveAsTemplate.
        ''' </summary>
        Public Sub SaveAs(fileName As String, saveType As ExcelSaveType) Implements IWorkbook.SaveAs
            SaveAs(fileName)
        End Sub
        ''' <summary>
        ''' Close has an empty body, so the ClosedXML workbook stays in memory and usable, unlike
        ''' Syncfusion's Close, which releases the workbook.
        ''' </summary>
        Public Sub Close() Implements IWorkbook.Close
        End Sub
    End Class

    Public Class WorksheetImpl
        Implements Syncfusion.GridHelperClasses.WorksheetView
        Friend ReadOnly Sheet As IXLWorksheet
        Friend Sub New(sheet As IXLWorksheet)
            Me.Sheet = sheet
        End Sub
        Public Property Name As String Implements IWorksheet.Name
            Get
                Return Sheet.Name
            End Get
            Set(value As String)
                Sheet.Name = value
            End Set
        End Property
        Public ReadOnly Property Range(address As String) As IRange Implements IWorksheet.Range
            Get
                Return New RangeImpl(Sheet.Range(address))
            End Get
        End Property
        Public ReadOnly Property Range(row As Integer, column As Integer) As IRange Implements IWorksheet.Range
            Get
                Return New RangeImpl(Sheet.Range(row, column, row, column))
            End Get
        End Property
        Public ReadOnly Property Range(row As Integer, column As Integer, lastRow As Integer, lastColumn As Integer) As IRange Implements IWorksheet.Range
            Get
                Return New RangeImpl(Sheet.Range(row, column, lastRow, lastColumn))
            End Get
        End Property
        ''' Writes the table from (firstRow, firstColumn), with its column names first when asked; gives the rows written.
        Public Function ImportDataTable(table As DataTable, isFieldNameShown As Boolean, firstRow As Integer, firstColumn As Integer) As Integer Implements IWorksheet.ImportDataTable
            Dim r = firstRow
            If isFieldNameShown Then
                For c = 0 To table.Columns.Count - 1 : Sheet.Cell(r, firstColumn + c).Value = table.Columns(c).ColumnName : Next
                r += 1
            End If
            For Each row As DataRow In table.Rows
                For c = 0 To table.Columns.Count - 1
                    RangeImpl.SetCell(Sheet.Cell(r, firstColumn + c), row(c))
                Next
                r += 1
            Next
            Return table.Rows.Count
        End Function
    End Class

    Public Class FontImpl
        Implements IFont
        Private ReadOnly _write As IXLFont, _read As IXLFont
        Friend Sub New(write As IXLFont, read As IXLFont)
            _write = write : _read = read
        End Sub
        Public Property Bold As Boolean Implements IFont.Bold
            Get
                Return _read.Bold
            End Get
            Set(value As Boolean)
                _write.Bold = value
            End Set
        End Property
        Public Property Size As Double Implements IFont.Size
            Get
                Return _read.FontSize
            End Get
            Set(value As Double)
                _write.FontSize = value
            End Set
        End Property
        Public Property RGBColor As Color Implements IFont.RGBColor
            Get
                Return If(_read.FontColor.ColorType = XLColorType.Color, _read.FontColor.Color, Color.Black)
            End Get
            Set(value As Color)
                _write.FontColor = XLColor.FromColor(value)
            End Set
        End Property
    End Class

    ''' The style of a range: read from its first cell, written to every cell.
    Public Class StyleImpl
        Implements IStyle
        Private ReadOnly _r As IXLRange
        Friend Sub New(r As IXLRange)
            _r = r
        End Sub
        Public ReadOnly Property Font As IFont Implements IStyle.Font
            Get
                Return New FontImpl(_r.Style.Font, _r.FirstCell().Style.Font)
            End Get
        End Property
        Public Property NumberFormat As String Implements IStyle.NumberFormat
            Get
                Return _r.FirstCell().Style.NumberFormat.Format
            End Get
            Set(value As String)
                _r.Style.NumberFormat.Format = value
            End Set
        End Property
        Public Property Color As Color Implements IStyle.Color
            Get
                Dim c = _r.FirstCell().Style.Fill.BackgroundColor
                Return If(c.ColorType = XLColorType.Color, c.Color, Color.White)
            End Get
            Set(value As Color)
                _r.Style.Fill.BackgroundColor = XLColor.FromColor(value)
            End Set
        End Property
    End Class

    ''' A cell or block of cells; reading gives the first cell, writing sets every cell.
    Public Class RangeImpl
        Implements IRange
        Private ReadOnly _r As IXLRange
        Friend Sub New(r As IXLRange)
            _r = r
        End Sub
        Private ReadOnly Property First As IXLCell
            Get
                Return _r.FirstCell()
            End Get
        End Property

        ''' Stores a .NET value in a cell with its own type (number, date, boolean or text).
        Friend Shared Sub SetCell(cell As IXLCell, v As Object)
            If v Is Nothing OrElse IsDBNull(v) Then
                cell.Value = Blank.Value
            ElseIf TypeOf v Is DateTime Then
                cell.Value = CDate(v)
            ElseIf TypeOf v Is Boolean Then
                cell.Value = CBool(v)
            ElseIf TypeOf v Is String Then
                cell.Value = CStr(v)
            ElseIf IsNumeric(v) AndAlso Not TypeOf v Is Char Then
                cell.Value = Convert.ToDouble(v)
            Else
                cell.Value = v.ToString()
            End If
        End Sub

        ''' Text typed in as into Excel: numbers and dates become such, the rest stays text.
        Public Property Value As String Implements IRange.Value
            Get
                Return First.GetString()
            End Get
            Set(value As String)
                Dim d As Double, t As DateTime
                For Each c In _r.Cells()
                    If Double.TryParse(value, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, d) Then
                        c.Value = d
                    ElseIf Not String.IsNullOrEmpty(value) AndAlso DateTime.TryParse(value, t) Then
                        c.Value = t
                    Else
                        c.Value = If(value, "")
                    End If
                Next
            End Set
        End Property
        Public Property Text As String Implements IRange.Text
            Get
                Return First.GetFormattedString()
            End Get
            Set(value As String)
                For Each c In _r.Cells() : c.Value = If(value, "") : Next
            End Set
        End Property
        Public Property Number As Double Implements IRange.Number
            Get
                Dim d As Double
                Return If(First.TryGetValue(Of Double)(d), d, Double.NaN)
            End Get
            Set(value As Double)
                For Each c In _r.Cells() : c.Value = value : Next
            End Set
        End Property
        ''' The first cell's typed value (number, boolean, date or text; Nothing when blank).
        Public Property Value2 As Object Implements IRange.Value2
            Get
                Dim v = First.Value
                If v.IsBlank Then Return Nothing
                If v.IsNumber Then Return v.GetNumber()
                If v.IsBoolean Then Return v.GetBoolean()
                If v.IsDateTime Then Return v.GetDateTime()
                Return v.ToString()
            End Get
            Set(value As Object)
                For Each c In _r.Cells() : SetCell(c, value) : Next
            End Set
        End Property
        Public ReadOnly Property CellStyle As IStyle Implements IRange.CellStyle
            Get
                Return New StyleImpl(_r)
            End Get
        End Property
        Public Property NumberFormat As String Implements IRange.NumberFormat
            Get
                Return CellStyle.NumberFormat
            End Get
            Set(value As String)
                CellStyle.NumberFormat = value
            End Set
        End Property
    End Class

End Namespace
