' Adds a one-row summary strip below a grid and keeps it in step with that grid. WireSummaryRow
' builds a borderless child GridControl, attaches handlers to the main grid, places the strip in a
' band cut from the bottom of the grid, and fills in the first totals. Each summary cell stores
' its original column index in Description, and that index selects a SummaryRowCellTag holding
' either a SummaryType or a custom delegate. Edits, column moves, width changes, layout and
' horizontal scrolling in the main grid trigger recalculation, reordering, refresh, re-siting or
' scrolling of the strip.
Imports Syncfusion.Styles
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid

Namespace SummaryRowSample
    Public Class GridSummaryRow
        Private summaryGrid As GridControl = Nothing
        Private grid As GridControlBase
        Private cellTags As SummaryRowCellTag()

        ''' <summary>
        ''' Builds default summary styles by cloning the row-1 style of each column and clearing its
        ''' value, so the totals take that row's formatting; it then hands off to the full overload.
        ''' </summary>
        Public Sub WireSummaryRow(ByVal grid As GridControlBase, ByVal summaryTypes As Object())
            ' Wiring can happen only once per instance, and a non-null summaryGrid marks that it
            ' has happened.
            If summaryGrid IsNot Nothing Then
                Throw New ArgumentException("grid already wired")
            End If
            Me.grid = grid

            Me.grid.Model.Cols.FrozenCount = grid.Model.Cols.FrozenCount
            Me.grid.Model.Properties.FixedLinesColor = grid.Model.Properties.FixedLinesColor
            Dim stls As GridStyleInfo() = New GridStyleInfo(Me.grid.Model.ColCount - 1) {}
            For idx As Integer = 0 To Me.grid.Model.ColCount - 1
                stls(idx) = New GridStyleInfo(CType(Me.grid.Model(1, idx + 1).Store.Clone(), GridStyleInfoStore))
                stls(idx).ResetCellValue()
            Next
            WireSummaryRow(grid, summaryTypes, stls)
        End Sub

        ''' <summary>
        ''' summaryTypes and styles need at least ColCount entries, and entry 0 serves grid column
        ''' 1; each type entry is a SummaryType or a CustomSummaryCalculation.
        ''' </summary>
        Public Sub WireSummaryRow(ByVal grid As GridControlBase, ByVal summaryTypes As Object(), ByVal styles As GridStyleInfo())
            If summaryGrid IsNot Nothing Then
                Throw New ArgumentException("grid already wired")
            End If
            Me.grid = grid

            summaryGrid = New GridControl()
            summaryGrid.ColCount = grid.Model.ColCount
            summaryGrid.RowCount = 1
            ' Row 0 is the summary grid's header, so hiding it leaves only the summary row on
            ' view.
            summaryGrid.Rows.Hidden(0) = True

            CType(summaryGrid, GridControlBase).VScrollBehavior = GridScrollbarMode.Disabled
            CType(summaryGrid, GridControlBase).HScrollBehavior = GridScrollbarMode.Disabled

            ' The strip is for display only, so it takes no input and no focus.
            CType(summaryGrid, Control).Enabled = False
            CType(summaryGrid, Control).TabStop = False

            ' need to set before filling into the coveredranges!
            CType(summaryGrid, GridControlBase).DefaultRowHeight = Me.grid.DefaultRowHeight
            summaryGrid.TableStyle = Me.grid.Model.TableStyle

            CType(summaryGrid, GridControlBase).Model.Cols.FrozenCount = grid.Model.Cols.FrozenCount
            summaryGrid.Properties.FixedLinesColor = grid.Model.Properties.FixedLinesColor
            ' The summary grid asks the main grid for every column width, so the two stay aligned;
            ' the handlers below tie the strip to edits, resizes, layout, scrolling and column
            ' moves.
            AddHandler CType(summaryGrid, GridControlBase).Model.QueryColWidth, AddressOf summary_QueryColWidth
            AddHandler CType(summaryGrid, GridControlBase).PrepareViewStyleInfo, AddressOf summary_PrepareViewStyleInfo
            AddHandler grid.Model.SaveCellInfo, AddressOf grid_SaveCellInfo
            AddHandler grid.Model.ColWidthsChanged, AddressOf grid_ColWidthsChanged
            AddHandler CType(grid, Control).Layout, AddressOf grid_Layout
            AddHandler grid.LeftColChanged, AddressOf grid_LeftColChanged
            AddHandler grid.Model.ColsMoved, AddressOf grid_ColsMoved

            ' As a child control, the strip is placed in the main grid's client coordinates.
            CType(Me.grid, Control).Controls.Add(summaryGrid)

            SiteSummaryRow()

            ' Description keeps the original column index as text, so the tag lookup still finds
            ' the right column after MoveRange has reordered the cells.
            ReDim cellTags(Me.grid.Model.ColCount - 1)
            For idx As Integer = 0 To Me.grid.Model.ColCount - 1
                summaryGrid(1, idx + 1).Description = idx.ToString()
                cellTags(idx) = New SummaryRowCellTag(summaryTypes(idx), styles(idx))
            Next

            CalculateValues()
            Me.grid.Refresh()
        End Sub

        ''' <summary>
        ''' Recomputes every summary cell: custom delegates are called, and Sum parses each cell's
        ''' text in the column, counting empty text as zero, so "2", "" and "3.5" give 5.5.
        ''' </summary>
        Public Sub CalculateValues()
            For i As Integer = 0 To grid.Model.ColCount - 1
                Dim col As Integer = Int32.Parse(summaryGrid(1, i + 1).Description)
                Dim iTag As Object = CType(cellTags(col), SummaryRowCellTag)
                If iTag IsNot Nothing Then
                    Dim custCalc As CustomSummaryCalculation = TryCast(TryCast(iTag, SummaryRowCellTag).Tag, CustomSummaryCalculation)
                    If custCalc IsNot Nothing Then
                        summaryGrid(1, i + 1).CellValue = custCalc()
                    Else
                        Dim t As SummaryType = CType(CType(iTag, SummaryRowCellTag).Tag, SummaryType)
                        If t = SummaryType.None Then
                            summaryGrid(1, i + 1).Text = ""
                        ElseIf t = SummaryType.Sum Then
                            Dim d As Double = 0
                            Try
                                For r As Integer = 1 To grid.Model.RowCount
                                    Dim val As String = grid.Model(r, i + 1).Text
                                    If val.Length = 0 Then
                                        val = "0"
                                    End If
                                    d += Double.Parse(val)
                                Next
                            Catch
                                d = 0
                            End Try
                            summaryGrid(1, i + 1).CellValue = d
                            ' Copying the format and value type from row 1 makes the total display
                            ' like the data it sums.
                            summaryGrid(1, i + 1).Format = grid.Model(1, i + 1).Format
                            summaryGrid(1, i + 1).CellValueType = grid.Model(1, i + 1).CellValueType
                        Else
                            ' Any SummaryType other than None or Sum shows the text "unset".
                            summaryGrid(1, i + 1).Text = "unset"
                        End If
                    End If
                End If
            Next
        End Sub

        ''' <summary>
        ''' Resets the grid bounds and then takes one row height off the bottom for the strip: a
        ''' height of 300 with rows of 20 leaves the grid 280 high and puts the strip at y = 280, 20
        ''' high and as wide as the client area.
        ''' </summary>
        Public Sub SiteSummaryRow()
            grid.ResetGridBounds()
            grid.GridBounds = New Rectangle(grid.GridBounds.X, grid.GridBounds.Y, grid.GridBounds.Width, grid.GridBounds.Height - grid.DefaultRowHeight)
            Dim bottomY As Integer = grid.GridBounds.Height + grid.DefaultRowHeight
            CType(summaryGrid, Control).Location = New Point(0, bottomY - grid.DefaultRowHeight)
            CType(summaryGrid, ScrollControl).Size = New Size(CType(grid, ScrollControl).ClientSize.Width, grid.DefaultRowHeight)
        End Sub


        ''' <summary>
        ''' Column 0 holds row headers and has no summary, so it is skipped.
        ''' </summary>
        Private Sub grid_SaveCellInfo(ByVal sender As Object, ByVal e As GridSaveCellInfoEventArgs)
            If e.ColIndex <= 0 Then
                Return
            End If
            Dim col As Integer = Int32.Parse(summaryGrid(1, e.ColIndex).Description)
            Dim iTag As Object = cellTags(col)
            If iTag IsNot Nothing Then
                Dim custCalc As CustomSummaryCalculation = TryCast(TryCast(iTag, SummaryRowCellTag).Tag, CustomSummaryCalculation)
                If custCalc IsNot Nothing Then
                    ' The delegate reads the model, which stores the new value only after this
                    ' event, so it runs once the save is done.
                    CType(grid, Control).BeginInvoke(New MethodInvoker(Sub() summaryGrid(1, e.ColIndex).CellValue = custCalc()))
                Else
                    Dim t As SummaryType = CType(CType(iTag, SummaryRowCellTag).Tag, SummaryType)
                    If t = SummaryType.None Then
                        summaryGrid(1, e.ColIndex).Text = ""
                    ElseIf t = SummaryType.Sum Then
                        Dim d As Double = 0
                        Try
                            For r As Integer = 1 To grid.Model.RowCount
                                Dim val As String
                                ' The model still holds the old value while this event runs, so
                                ' the edited row's text is taken from e.Style.
                                If r = e.RowIndex Then
                                    val = e.Style.Text
                                Else
                                    val = grid.Model(r, e.ColIndex).Text
                                End If
                                d += Double.Parse(If(val.Length > 0, val, "0"))
                            Next
                        Catch
                            d = 0
                        End Try
                        summaryGrid(1, e.ColIndex).CellValue = d
                    Else
                        summaryGrid(1, e.ColIndex).Text = "unset"
                    End If
                End If
            End If
        End Sub

        Private Sub grid_ColsMoved(ByVal sender As Object, ByVal e As GridRangeMovedEventArgs)
            ' Moving the same range in the strip carries each cell's Description along with it, so
            ' the summaries follow their columns.
            summaryGrid.Cols.MoveRange(e.From, e.Count, e.Target)
        End Sub

        Private Sub grid_ColWidthsChanged(ByVal sender As Object, ByVal e As GridRowColSizeChangedEventArgs)
            ' A refresh makes the summary grid query the widths again through
            ' summary_QueryColWidth.
            CType(summaryGrid, GridControlBase).Refresh()
        End Sub

        Private Sub grid_Layout(ByVal sender As Object, ByVal e As LayoutEventArgs)
            ' Any layout pass, such as a resize, moves and resizes the strip to match.
            SiteSummaryRow()
        End Sub

        Private Sub grid_LeftColChanged(ByVal sender As Object, ByVal e As GridRowColIndexChangedEventArgs)
            ' Keeps the strip scrolled horizontally in step with the main grid.
            CType(summaryGrid, GridControlBase).LeftColIndex = grid.LeftColIndex
        End Sub

        ''' <summary>
        ''' Data cells get the column's style override, a solid top border, a header cell type and
        ''' the interior of the main grid's row-1 header cell; the row-header cell gets a space as
        ''' its text and that same interior.
        ''' </summary>
        Private Sub summary_PrepareViewStyleInfo(ByVal sender As Object, ByVal e As GridPrepareViewStyleInfoEventArgs)
            If e.ColIndex > 0 AndAlso e.RowIndex > 0 Then
                ' Description holds the original column index, so the style still matches after
                ' columns have moved.
                Dim col As Integer = Int32.Parse(e.Style.Description)
                Dim iTag As Object = cellTags(col)
                If iTag IsNot Nothing Then
                    If TryCast(iTag, SummaryRowCellTag).Style IsNot Nothing Then
                        e.Style.ModifyStyle(CType(iTag, SummaryRowCellTag).Style, StyleModifyType.Override)
                    End If
                End If
                e.Style.Borders.Top = New GridBorder(GridBorderStyle.Solid)
                e.Style.CellType = "Header"
                e.Style.Interior = grid.Model(1, 0).Interior
            ElseIf e.ColIndex = 0 AndAlso e.RowIndex > 0 Then
                e.Style.Text = " "
                e.Style.Interior = grid.Model(1, 0).Interior
            End If
        End Sub


        Private Sub summary_QueryColWidth(ByVal sender As Object, ByVal e As GridRowColSizeEventArgs)
            e.Size = grid.Model.ColWidths(e.Index)
            ' Handled is set so that the summary grid uses the main grid's width rather than its
            ' own.
            e.Handled = True
        End Sub


        ''' <summary>
        ''' Pairs what a column sums, either a SummaryType or a CustomSummaryCalculation, with an
        ''' optional style to apply over its summary cell.
        ''' </summary>
        Public Class SummaryRowCellTag
            Private tag1 As Object

            Public Sub New(ByVal tag As Object, ByVal style As GridStyleInfo)
                Me.tag1 = tag
                Me.style1 = style
            End Sub

            Private style1 As GridStyleInfo

            Public Property Tag() As Object
                Get
                    Return tag1
                End Get
                Set(ByVal value As Object)
                    Me.tag1 = value
                End Set
            End Property
            Public Property Style() As GridStyleInfo
                Get
                    Return style1
                End Get
                Set(ByVal value As GridStyleInfo)
                    Me.style1 = value
                End Set
            End Property
        End Class

        Public Enum SummaryType
            None = 0
            [Sum] = 1
        End Enum

        ''' <summary>
        ''' Called with no arguments whenever a value is saved in its column, and the object it
        ''' returns becomes the cell value.
        ''' </summary>
        Public Delegate Function CustomSummaryCalculation() As Object
    End Class

End Namespace
