' Stand-in for Excel automation (CreateObject("Excel.Application"), not available here): there is
' no COM, so the program's late-bound calls land on these classes (Mono's CreateObject finds them by
' ProgId). Workbooks are held by ClosedXML and SaveAs writes a real .xlsx; nothing is shown.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks()

        Public Sub Quit()
            ' Every workbook is disposed without saving and without asking. With alerts on, Excel
            ' asks whether to save changed workbooks.
            Workbooks.CloseAll()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly books As New List(Of Workbook)

        ''' <summary>
        ''' The template argument is ignored, and each new book has the one sheet Sheet1. In Excel a
        ''' template decides the new book's sheets, and without one the sheet count follows the
        ''' SheetsInNewWorkbook setting.
        ''' </summary>
        Public Function Add(Optional template As Object = Nothing) As Workbook
            Dim wb As New Workbook()
            books.Add(wb)
            Return wb
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return books.Count
            End Get
        End Property

        Friend Sub CloseAll()
            For Each wb In books
                wb.Close()
            Next
            books.Clear()
        End Sub
    End Class

    Public Class Workbook
        Friend ReadOnly Book As New XLWorkbook()
        Private ReadOnly sheetList As Sheets

        Public Sub New()
            Book.Worksheets.Add("Sheet1")
            sheetList = New Sheets(Me)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return sheetList
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return sheetList
            End Get
        End Property

        Public Sub SaveAs(fileName As String)
            Book.SaveAs(fileName)
        End Sub

        ''' <summary>
        ''' The saveChanges argument is ignored and nothing is written. Excel saves the book first
        ''' when saveChanges is True.
        ''' </summary>
        Public Sub Close(Optional saveChanges As Object = Nothing)
            Book.Dispose()
        End Sub
    End Class

    ''' <summary>The workbook's sheets, by 1-based position or by name (any case).</summary>
    Public Class Sheets
        Private ReadOnly owner As Workbook

        Friend Sub New(owner As Workbook)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Object) As Worksheet
            Get
                Dim ws As IXLWorksheet = Nothing
                If TypeOf index Is String Then
                    If Not owner.Book.Worksheets.TryGetWorksheet(CStr(index), ws) Then Throw New COMException("Sheet not found: " & CStr(index))
                Else
                    ws = owner.Book.Worksheet(CInt(index))
                End If
                Return New Worksheet(owner, ws)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return owner.Book.Worksheets.Count
            End Get
        End Property

        ''' <summary>Adds "SheetN" in front (Excel puts a new sheet before the active one, the first here).</summary>
        Public Function Add(Optional before As Object = Nothing, Optional after As Object = Nothing, Optional count As Object = Nothing, Optional type As Object = Nothing) As Worksheet
            ' All four arguments are ignored, and one sheet is always put first. Excel places the
            ' new sheet before or after the given sheet and adds count sheets.
            Dim n = owner.Book.Worksheets.Count + 1
            While owner.Book.Worksheets.Contains("Sheet" & n)
                n += 1
            End While
            Return New Worksheet(owner, owner.Book.Worksheets.Add("Sheet" & n, 1))
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly owner As Workbook
        Friend ReadOnly Sheet As IXLWorksheet

        Friend Sub New(owner As Workbook, sheet As IXLWorksheet)
            Me.owner = owner
            Me.Sheet = sheet
        End Sub

        Public Property Name As String
            Get
                Return Sheet.Name
            End Get
            Set(value As String)
                Sheet.Name = value
            End Set
        End Property

        Public Function Range(address As String) As Range
            Return New Range(Sheet.Range(address))
        End Function

        ''' <summary>Cells(row, column) gives the cell; assigning to it sets the cell's value.</summary>
        Public Property Cells(row As Integer, column As Integer) As Object
            Get
                Return New Range(Sheet.Cell(row, column).AsRange())
            End Get
            Set(value As Object)
                Call New Range(Sheet.Cell(row, column).AsRange()).SetValue(value)
            End Set
        End Property

        ''' <summary>Saves the whole workbook, as Excel does.</summary>
        Public Sub SaveAs(fileName As String)
            owner.SaveAs(fileName)
        End Sub
    End Class

    Public Class Range
        Friend ReadOnly R As IXLRange

        Friend Sub New(r As IXLRange)
            Me.R = r
        End Sub

        ''' <summary>Reads the first cell; writing fills every cell of the range.</summary>
        Public Property Value As Object
            Get
                ' Only the first cell is read, even for a larger range. For a range of several
                ' cells, Excel gives a two-dimensional array instead.
                Dim v = R.FirstCell().Value
                If v.IsBlank Then Return Nothing
                If v.IsBoolean Then Return v.GetBoolean()
                If v.IsNumber Then Return v.GetNumber()
                If v.IsDateTime Then Return v.GetDateTime()
                Return v.ToString()
            End Get
            Set(value As Object)
                SetValue(value)
            End Set
        End Property

        Friend Sub SetValue(value As Object)
            R.Value = If(value Is Nothing OrElse TypeOf value Is DBNull, Blank.Value, XLCellValue.FromObject(value, Globalization.CultureInfo.CurrentCulture))
        End Sub

        Public ReadOnly Property Font As New Font(Me)
        Public ReadOnly Property Interior As New Interior(Me)

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(R.Worksheet.Range(1, R.RangeAddress.FirstAddress.ColumnNumber, XLHelper.MaxRowNumber, R.RangeAddress.LastAddress.ColumnNumber))
            End Get
        End Property

        Private ReadOnly Property Columns As IXLColumns
            Get
                Return R.Worksheet.Columns(R.RangeAddress.FirstAddress.ColumnNumber, R.RangeAddress.LastAddress.ColumnNumber)
            End Get
        End Property

        ''' <summary>Width in characters, as Excel counts it.</summary>
        Public Property ColumnWidth As Double
            Get
                Return R.Worksheet.Column(R.RangeAddress.FirstAddress.ColumnNumber).Width
            End Get
            Set(value As Double)
                Columns.Width = value
            End Set
        End Property

        Public Sub AutoFit()
            Columns.AdjustToContents()
        End Sub

        Public Sub Merge(Optional across As Object = Nothing)
            ' The across argument is ignored, and the whole range becomes one merged area. When
            ' across is True, Excel merges each row separately.
            R.Merge()
        End Sub
    End Class

    ''' <summary>Excel's ColorIndex n is entry n + 7 of the file's indexed palette.</summary>
    Public Class Font
        Private ReadOnly owner As Range

        Friend Sub New(owner As Range)
            Me.owner = owner
        End Sub

        Public Property Bold As Boolean
            Get
                Return owner.R.Style.Font.Bold
            End Get
            Set(value As Boolean)
                owner.R.Style.Font.Bold = value
            End Set
        End Property

        Public Property Size As Double
            Get
                Return owner.R.Style.Font.FontSize
            End Get
            Set(value As Double)
                owner.R.Style.Font.FontSize = value
            End Set
        End Property

        Public WriteOnly Property ColorIndex As Integer
            Set(value As Integer)
                owner.R.Style.Font.FontColor = XLColor.FromIndex(value + 7)
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly owner As Range

        Friend Sub New(owner As Range)
            Me.owner = owner
        End Sub

        Public WriteOnly Property ColorIndex As Integer
            Set(value As Integer)
                owner.R.Style.Fill.BackgroundColor = XLColor.FromIndex(value + 7)
            End Set
        End Property
    End Class

End Namespace
