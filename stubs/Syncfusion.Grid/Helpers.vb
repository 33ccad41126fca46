' Stand-in for Syncfusion.GridHelperClasses and the grid Excel converters (Syncfusion, paid, not
' used here): FieldChooser is a menu of columns that shows/hides them; the Excel filter, filter
' bar and zoom are plain stand-ins; the converters write the grid's shown data to a real .xlsx
' file (ClosedXML) or into an XlsIO worksheet.
Imports System.Drawing
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports Syncfusion.Grouping
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping

Namespace Syncfusion.GridHelperClasses

    ''' <summary>Excel-like column filter: plain stand-in (the grid is not filtered).</summary>
    Public Class GridExcelFilter
        Public Shared Property EnableFilteredColumnIcon As Boolean
        Public Property EnableNumberFilter As Boolean
        Public Property EnableDateFilter As Boolean
        Public Property AllowResize As Boolean
        Public Property AllowSearch As Boolean
        ''' <summary>
        ''' WireGrid, UnWireGrid and ClearFilters do nothing in this stub, so no filter drop-down
        ''' appears and no rows are hidden, while Syncfusion's GridExcelFilter adds Excel-style
        ''' filter menus to the grid's column headers.
        ''' </summary>
        Public Sub WireGrid(grid As GridGroupingControl)
        End Sub
        Public Sub UnWireGrid(grid As GridGroupingControl)
        End Sub
        Public Sub ClearFilters(grid As GridGroupingControl)
        End Sub
    End Class

    ''' <summary>Office 2007 style filter: plain stand-in.</summary>
    Public Class GridOffice2007Filter
        Public Sub New()
        End Sub
        Public Sub New(grid As GridGroupingControl)
        End Sub
        ''' <summary>
        ''' WireGrid does nothing here, unlike Syncfusion, where it adds Office 2007 style filter
        ''' drop-downs to the grid's headers.
        ''' </summary>
        Public Sub WireGrid(grid As GridGroupingControl)
        End Sub
        Public Sub UnWireGrid(grid As GridGroupingControl)
        End Sub
    End Class

    ''' <summary>A context menu listing the grid's columns; checking one shows it, unchecking hides it.</summary>
    Public Class FieldChooser
        Private ReadOnly grid As GridGroupingControl
        Public ReadOnly Property ContextMenu As New ContextMenuStrip
        Public Sub New(grid As GridGroupingControl)
            Me.grid = grid
            AddHandler ContextMenu.Opening, Sub() Fill()
            Fill()
        End Sub
        Private Sub Fill()
            ContextMenu.Items.Clear()
            Dim td = grid.TableDescriptor
            For Each c In td.Columns
                Dim name = c.Name
                Dim it As New ToolStripMenuItem(c.HeaderText) With {.CheckOnClick = True, .Checked = td.VisibleColumns.Contains(name)}
                AddHandler it.CheckedChanged, Sub() If it.Checked Then td.VisibleColumns.Add(name) Else td.VisibleColumns.Remove(name)
                ContextMenu.Items.Add(it)
            Next
        End Sub
    End Class

    ''' <summary>The same column menu for a GridDataBoundGrid (shown on the grid's context menu).</summary>
    Public Class GridDataBoundFieldChooser
        Public ReadOnly Property ContextMenu As New ContextMenuStrip
        Public Sub WireGrid(grid As GridDataBoundGrid)
            AddHandler ContextMenu.Opening,
                Sub()
                    ContextMenu.Items.Clear()
                    For Each c As DataGridViewColumn In grid.Columns
                        Dim col = c
                        Dim it As New ToolStripMenuItem(c.HeaderText) With {.CheckOnClick = True, .Checked = c.Visible}
                        AddHandler it.CheckedChanged, Sub() col.Visible = it.Checked
                        ContextMenu.Items.Add(it)
                    Next
                End Sub
            If grid.ContextMenuStrip Is Nothing Then grid.ContextMenuStrip = ContextMenu
        End Sub
        ''' <summary>
        ''' UnWireGrid is empty in this stub, so the Opening handler and the context menu set by
        ''' WireGrid stay on the grid.
        ''' </summary>
        Public Sub UnWireGrid()
        End Sub
    End Class

    ''' <summary>Filter bar for a GridDataBoundGrid: plain stand-in.</summary>
    Public Class GridDataBoundGridFilterBarExt
        Inherits GridFilterBar
    End Class

    ''' <summary>Zoom of a grid: plain stand-in.</summary>
    Public Class ZoomGrid
        Public Sub New(grid As GridControlBase)
        End Sub
        ''' <summary>
        ''' ZoomGrid does nothing in this stub, while Syncfusion's ZoomGrid scales the grid's
        ''' display by the given percentage.
        ''' </summary>
        Public Sub ZoomGrid(percent As Integer)
        End Sub
    End Class
End Namespace

Namespace Syncfusion.GridExcelConverter

    <Flags>
    Public Enum ConverterOptions
        [Default] = 0
        Visible = 1
        ColumnHeaders = 2
        RowHeaders = 4
    End Enum

    Public Class ExcelExportingOptions
        Public Property ExportStyle As Boolean = True
        Public Property ExportBorders As Boolean
        Public Property ExcludeColumns As New List(Of String)
    End Class

    ''' <summary>Writes rows to an .xlsx file or to an XlsIO worksheet.</summary>
    Friend Module SheetWriter
        Public Sub SaveXlsx(fileName As String, header As IList(Of String), rows As IEnumerable(Of Object()), headerBack As Color)
            Using wb As New XLWorkbook()
                Dim ws = wb.Worksheets.Add("Sheet1")
                For c = 0 To header.Count - 1
                    ws.Cell(1, c + 1).Value = header(c)
                    ws.Cell(1, c + 1).Style.Font.Bold = True
                    If Not headerBack.IsEmpty Then ws.Cell(1, c + 1).Style.Fill.BackgroundColor = XLColor.FromColor(headerBack)
                Next
                Dim r = 2
                For Each row In rows
                    For c = 0 To row.Length - 1
                        Dim v = row(c)
                        ws.Cell(r, c + 1).Value = If(v Is Nothing OrElse IsDBNull(v), Blank.Value, XLCellValue.FromObject(v))
                    Next
                    r += 1
                Next
                ws.Columns().AdjustToContents()
                Using ms As New IO.MemoryStream()
                    wb.SaveAs(ms)
                    IO.File.WriteAllBytes(fileName, ms.ToArray())
                End Using
            End Using
        End Sub
        ''' <summary>Fills an XlsIO worksheet (the XlsIO stand-in) cell by cell.</summary>
        Public Sub FillSheet(sheet As Object, header As IList(Of String), rows As IEnumerable(Of Object()))
            For c = 0 To header.Count - 1
                sheet.Range(1, c + 1).Text = header(c)
            Next
            Dim r = 2
            For Each row In rows
                For c = 0 To row.Length - 1
                    Dim v = row(c)
                    If v Is Nothing OrElse IsDBNull(v) Then Continue For
                    If TypeOf v Is String Then sheet.Range(r, c + 1).Text = v Else sheet.Range(r, c + 1).Value2 = v
                Next
                r += 1
            Next
        End Sub
        ''' <summary>Header and rows of a grid model (shown columns, 1-based).</summary>
        Public Sub ReadModel(m As GridModel, ByRef header As List(Of String), ByRef rows As List(Of Object()))
            Dim cols As New List(Of Integer)
            For c = 1 To m.ColCount
                If Not m.Cols.Hidden(c) Then cols.Add(c)
            Next
            header = cols.Select(Function(c) m(0, c).Text).ToList()
            rows = New List(Of Object())
            For r = 1 To m.RowCount
                Dim rr = r
                rows.Add(cols.Select(Function(c) m(rr, c).CellValue).ToArray())
            Next
        End Sub
        ''' <summary>Header and rows of a grouping grid (shown columns and records).</summary>
        Public Sub ReadGrouping(g As GridGroupingControl, ByRef header As List(Of String), ByRef rows As List(Of Object()))
            Dim cols = g.TableControl.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            header = cols.Select(Function(c) c.HeaderText).ToList()
            rows = g.Table.FilteredRecords.Select(Function(rec) cols.Select(Function(c) rec.GetValue(c.DataPropertyName)).ToArray()).ToList()
        End Sub
    End Module

    ''' <summary>Exports a GridControl/GridDataBoundGrid model to an Excel file.</summary>
    Public Class GridExcelConverterControl
        Inherits System.ComponentModel.Component
        Public Property ExportStyle As Boolean = True
        Public Property ExportBorders As Boolean
        Public Sub GridToExcel(model As GridModel, fileName As String)
            GridToExcel(model, fileName, ConverterOptions.Default)
        End Sub
        ''' <summary>
        ''' The options argument is ignored here, as are ExportStyle and ExportBorders: this stub
        ''' always writes the header row and plain values, where Syncfusion's converter follows the
        ''' options and can copy cell styles and borders.
        ''' </summary>
        Public Sub GridToExcel(model As GridModel, fileName As String, options As ConverterOptions)
            Dim h As List(Of String) = Nothing, rows As List(Of Object()) = Nothing
            ReadModel(model, h, rows)
            SaveXlsx(fileName, h, rows, Color.Empty)
        End Sub
        Public Sub GridToExcel(model As GridModel, sheet As Object)
            Dim h As List(Of String) = Nothing, rows As List(Of Object()) = Nothing
            ReadModel(model, h, rows)
            FillSheet(sheet, h, rows)
        End Sub
    End Class

    Public Class GridGroupingExcelConverterBase
        Inherits System.ComponentModel.Component
        Public Enum ExportingMode
            FlatData
            Everything
        End Enum
        Public Property ExportMode As ExportingMode
        Public Property ExportStyle As Boolean = True
        Public Property ExportBorders As Boolean
        Public Property ExportCaptionSummary As Boolean
        Public Property ExportGroupPlusMinus As Boolean
        Public Property ExportRecordPlusMinus As Boolean
        Public Property ExportPreviewRows As Boolean
        Public Property HeaderBackColor As Color
        Public Property ExcelVersion As Object
    End Class

    ''' <summary>Exports a GridGroupingControl's shown records to an .xlsx file or an XlsIO worksheet.</summary>
    Public Class GridGroupingExcelConverterControl
        Inherits GridGroupingExcelConverterBase
        ''' <summary>
        ''' The options argument is ignored in this stub, so ExcludeColumns removes nothing, and
        ''' ExportMode, captions and summaries have no effect, unlike Syncfusion, which honours
        ''' them.
        ''' </summary>
        Public Sub ExportToExcel(grid As GridGroupingControl, fileName As String, options As ExcelExportingOptions)
            Dim h As List(Of String) = Nothing, rows As List(Of Object()) = Nothing
            ReadGrouping(grid, h, rows)
            SaveXlsx(fileName, h, rows, HeaderBackColor)
        End Sub
        Public Sub ExportToExcel(grid As GridGroupingControl, sheet As Object, options As ExcelExportingOptions)
            Dim h As List(Of String) = Nothing, rows As List(Of Object()) = Nothing
            ReadGrouping(grid, h, rows)
            FillSheet(sheet, h, rows)
        End Sub
        Public Sub GroupingGridToExcel(grid As GridGroupingControl, fileName As String, options As ConverterOptions)
            ExportToExcel(grid, fileName, New ExcelExportingOptions)
        End Sub
    End Class
End Namespace

Namespace Syncfusion.GroupingGridExcelConverter

    Public Class GroupingGridExportPreviewRowQueryInfoEventArgs
        Inherits EventArgs
        Public Property Element As Element
        Public Property Style As New GridStyleInfo
        Public Property Handled As Boolean
    End Class

    ''' <summary>Exports a GridGroupingControl's shown records to an .xlsx file (preview rows are not written).</summary>
    Public Class GroupingGridExcelConverterControl
        Inherits Syncfusion.GridExcelConverter.GridGroupingExcelConverterControl
        Public Delegate Sub GroupingGridExportPreviewRowQueryInfoEventHandler(sender As Object, e As GroupingGridExportPreviewRowQueryInfoEventArgs)
        ''' <summary>
        ''' This stub never raises QueryExportPreviewRowInfo, since it does not write preview rows.
        ''' </summary>
        Public Event QueryExportPreviewRowInfo As GroupingGridExportPreviewRowQueryInfoEventHandler
    End Class
End Namespace
