' Stand-in for Syncfusion.Grouping and Syncfusion.Windows.Forms.Grid.Grouping (Syncfusion's
' grouping grid, paid, not used here): GridGroupingControl shows its DataSource rows in a
' DataGridView (GridTableControl), Table.Records read and write the rows, summary rows are
' computed (sum, average, count ...) and shown under the grid; grouping itself is not drawn.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Grouping

Namespace Syncfusion.Grouping

    Public Enum DisplayElementKind
        None
        Record
        RecordPreview
        Preview
        Caption
        ColumnHeader
        Summary
        GroupPreview
        Group
        AddNewRecord
        FilterBar
    End Enum

    Public Enum SummaryType
        None = 0
        Count = 1
        Int32Aggregate = 2
        DoubleAggregate = 3
        MaxLength = 4
        BooleanAggregate = 5
        DistinctCount = 6
        Custom = 7
        DoubleVector = 8
        StringVector = 9
        ObjectVector = 10
        VectorCount = 11
    End Enum

    ''' <summary>A row or place in the grouped table.</summary>
    Public Class Element
        Public Overridable ReadOnly Property Kind As DisplayElementKind
        Public Overridable ReadOnly Property ParentRecord As Record
        Public Overridable ReadOnly Property ParentGroup As Group
        Public Overridable ReadOnly Property ParentTable As Table
        Public Overridable ReadOnly Property ParentTableDescriptor As Object
            Get
                Return ParentTable?.TableDescriptor
            End Get
        End Property
        Friend Sub New(kind As DisplayElementKind, rec As Record, grp As Group, tbl As Table)
            Me.Kind = kind : ParentRecord = rec : ParentGroup = grp : ParentTable = tbl
        End Sub
        Public Function GetRecord() As Record
            Return ParentRecord
        End Function
    End Class

    ''' <summary>One data row (a DataRowView or any object) of the table.</summary>
    Public Class Record
        Inherits Element
        Public ReadOnly Property Data As Object
        Friend Sub New(data As Object, grp As Group, tbl As Table)
            MyBase.New(DisplayElementKind.Record, Nothing, grp, tbl)
            Me.Data = data
        End Sub
        Public Overrides ReadOnly Property ParentRecord As Record
            Get
                Return Me
            End Get
        End Property
        Public Function GetData() As Object
            Return Data
        End Function
        Public Function GetValue(name As String) As Object
            Dim drv = TryCast(Data, DataRowView)
            If drv IsNot Nothing Then Return drv(name)
            Dim dr = TryCast(Data, DataRow)
            If dr IsNot Nothing Then Return dr(name)
            Dim p = TypeDescriptor.GetProperties(Data).Find(name, True)
            Return If(p Is Nothing, Nothing, p.GetValue(Data))
        End Function
        Public Function GetValue(field As FieldDescriptor) As Object
            Return GetValue(field.Name)
        End Function
        Public Sub SetValue(name As String, value As Object)
            Dim drv = TryCast(Data, DataRowView)
            If drv IsNot Nothing Then
                Dim col = drv.Row.Table.Columns(name)
                If value Is Nothing Then value = DBNull.Value
                If col IsNot Nothing AndAlso Not IsDBNull(value) AndAlso col.DataType IsNot value.GetType() Then
                    Try
                        value = Convert.ChangeType(value, col.DataType)
                    Catch
                    End Try
                End If
                drv(name) = value
                drv.EndEdit()
            Else
                Dim p = TypeDescriptor.GetProperties(Data).Find(name, True)
                If p IsNot Nothing Then p.SetValue(Data, value)
            End If
            ParentTable?.Grid?.TableControl.Invalidate()
        End Sub
        Default Public Property Item(name As String) As Object
            Get
                Return GetValue(name)
            End Get
            Set(value As Object)
                SetValue(name, value)
            End Set
        End Property
        Public Function GetSourceIndex() As Integer
            Dim drv = TryCast(Data, DataRowView)
            Return If(drv Is Nothing, -1, drv.Row.Table.Rows.IndexOf(drv.Row))
        End Function
        ''' <summary>
        ''' Reports True even when no grid row holds this record's data and the current cell
        ''' therefore did not move; SetCurrent then only remembers the record as the fallback for
        ''' CurrentRecord.
        ''' </summary>
        Public Function SetCurrent() As Boolean
            ParentTable?.SetCurrent(Me)
            Return True
        End Function
        ''' <summary>
        ''' Only a DataRowView row is deleted in this stub; a record over any other kind of object
        ''' is left in its list without an error.
        ''' </summary>
        Public Sub Delete()
            Dim drv = TryCast(Data, DataRowView)
            If drv IsNot Nothing Then drv.Delete()
        End Sub
        ''' <summary>
        ''' A plain flag in this stub that changes nothing on screen, unlike Syncfusion, where
        ''' expanding a record shows its nested child table rows.
        ''' </summary>
        Public Property IsExpanded As Boolean
    End Class

    Public Class RecordsCollection
        Inherits List(Of Record)
        Public Sub New()
        End Sub
        Friend Sub New(items As IEnumerable(Of Record))
            MyBase.New(items)
        End Sub
    End Class

    ''' <summary>A group of records (the whole table is the top-level group).</summary>
    Public Class Group
        Inherits Element
        Public Property Name As String = ""
        Public Property Category As Object = ""
        Public Property IsExpanded As Boolean = True
        Public ReadOnly Property Groups As New List(Of Group)
        Private ReadOnly tbl As Table
        Friend Sub New(tbl As Table, name As String)
            MyBase.New(DisplayElementKind.Group, Nothing, Nothing, tbl)
            Me.tbl = tbl : Me.Name = name
        End Sub
        ''' <summary>
        ''' Every group, the top-level one and any added to Groups alike, returns the shown records
        ''' of the whole table in this stub, unlike Syncfusion, where a group's Records holds only
        ''' the records that fall into that group.
        ''' </summary>
        Public Overridable ReadOnly Property Records As RecordsCollection
            Get
                Return tbl.FilteredRecords
            End Get
        End Property
        Public ReadOnly Property FilteredRecords As RecordsCollection
            Get
                Return tbl.FilteredRecords
            End Get
        End Property
        ''' <summary>
        ''' ExpandAll and CollapseAll are empty here and IsExpanded is a plain flag, so a group
        ''' never changes what the grid shows in this stub, unlike Syncfusion, where these calls
        ''' expand or collapse the group's rows.
        ''' </summary>
        Public Sub ExpandAll()
        End Sub
        Public Sub CollapseAll()
        End Sub
    End Class

    Public Class FieldDescriptor
        Public Property Name As String
        Public Property MappingName As String
        Public Property FieldPropertyType As Type
        Public Sub New(name As String)
            Me.Name = name : MappingName = name
        End Sub
    End Class

    Public Class FieldDescriptorCollection
        Inherits List(Of FieldDescriptor)
        Default Public Overloads ReadOnly Property Item(name As String) As FieldDescriptor
            Get
                Return Find(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class CurrentRecordProperty
        Public Property FieldDescriptor As FieldDescriptor
        Public Property Record As Record
        Public Property IsModified As Boolean
        Public Property ModifiedValue As Object
        Public Property OriginalValue As Object
        ''' <summary>Marks the change as saved (the value is already in the row).</summary>
        Public Sub SaveChanges()
            IsModified = False
            OriginalValue = ModifiedValue
        End Sub
    End Class

    Public Class CurrentRecordPropertyCollection
        Inherits List(Of CurrentRecordProperty)
    End Class

    ''' <summary>Holds the values of the current record that were changed in the grid since it became current.</summary>
    Public Class CurrentRecordManager
        Public ReadOnly Property Properties As New CurrentRecordPropertyCollection
        Public Property CurrentRecord As Record
        ''' <summary>
        ''' Always returns True without committing anything in this stub, unlike Syncfusion, where
        ''' EndEdit ends the pending edit of the current record and reports whether that worked.
        ''' </summary>
        Public Function EndEdit() As Boolean
            Return True
        End Function
    End Class

    ''' <summary>The records of a GridGroupingControl: all rows of the source, and those shown.</summary>
    Public Class Table
        Friend Grid As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl
        Private curRec As Record
        Public ReadOnly Property TopLevelGroup As Group
        Public ReadOnly Property CurrentRecordManager As New CurrentRecordManager
        Public Property DefaultColumnHeaderRowHeight As Integer = 22
        Public Property DefaultRecordRowHeight As Integer = 22
        Public Property DefaultCaptionRowHeight As Integer = 22
        Friend Sub New(g As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl)
            Grid = g
            TopLevelGroup = New Group(Me, "")
        End Sub
        Public ReadOnly Property TableDescriptor As Syncfusion.Windows.Forms.Grid.Grouping.GridTableDescriptor
            Get
                Return Grid.TableDescriptor
            End Get
        End Property

        ''' <summary>Every row of the data source, in source order.</summary>
        Public ReadOnly Property Records As RecordsCollection
            Get
                Dim l As New RecordsCollection
                Dim src = Grid.SourceList
                If src IsNot Nothing Then
                    For Each o In src
                        l.Add(New Record(o, TopLevelGroup, Me))
                    Next
                End If
                Return l
            End Get
        End Property
        ''' <summary>The rows as shown (after sorting and filtering).</summary>
        Public ReadOnly Property FilteredRecords As RecordsCollection
            Get
                Dim l As New RecordsCollection
                For Each r As DataGridViewRow In Grid.TableControl.Rows
                    If r.Visible AndAlso Not r.IsNewRow AndAlso r.DataBoundItem IsNot Nothing Then l.Add(New Record(r.DataBoundItem, TopLevelGroup, Me))
                Next
                Return l
            End Get
        End Property
        Public ReadOnly Property SelectedRecords As RecordsCollection
            Get
                Dim l As New RecordsCollection
                For Each r As DataGridViewRow In Grid.TableControl.SelectedRows
                    If r.DataBoundItem IsNot Nothing Then l.Add(New Record(r.DataBoundItem, TopLevelGroup, Me))
                Next
                Return l
            End Get
        End Property
        Public ReadOnly Property CurrentRecord As Record
            Get
                Dim r = Grid.TableControl.CurrentRow
                If r IsNot Nothing AndAlso r.DataBoundItem IsNot Nothing Then Return New Record(r.DataBoundItem, TopLevelGroup, Me)
                Return curRec
            End Get
        End Property
        Public ReadOnly Property CurrentElement As Element
            Get
                Return CurrentRecord
            End Get
        End Property
        Friend Sub SetCurrent(rec As Record)
            curRec = rec
            For Each r As DataGridViewRow In Grid.TableControl.Rows
                If r.DataBoundItem Is rec.Data AndAlso r.Cells.Count > 0 Then
                    Try
                        Grid.TableControl.BaseCurrentCell = r.Cells(Math.Max(0, Grid.TableControl.FirstVisibleColumn))
                    Catch
                    End Try
                End If
            Next
        End Sub
        Public Sub ExpandAllRecords()
        End Sub
        Public Sub CollapseAllRecords()
        End Sub
        ''' <summary>
        ''' Does nothing in this stub, unlike Syncfusion's Table.ExpandAllGroups, which expands
        ''' every group of the table.
        ''' </summary>
        Public Sub ExpandAllGroups()
        End Sub
        ''' <summary>
        ''' Does nothing in this stub, unlike Syncfusion's Table.CollapseAllGroups, which collapses
        ''' every group of the table.
        ''' </summary>
        Public Sub CollapseAllGroups()
        End Sub
        ''' <summary>
        ''' Only repaints the DataGridView in this stub, unlike Syncfusion's Table.Reload, which
        ''' re-reads the records from the data source.
        ''' </summary>
        Public Sub Reload()
            Grid.TableControl.Refresh()
        End Sub
        Public Sub EndEdit()
            Grid.TableControl.EndEdit()
        End Sub
    End Class
End Namespace

Namespace Syncfusion.Windows.Forms.Grid.Grouping

    Public Enum GridTableCellType
        None
        RecordFieldCell
        AlternateRecordFieldCell
        ColumnHeaderCell
        RecordRowHeaderCell
        CaptionCell
        GroupCaptionCell
        GroupCaptionSummaryCell
        GroupCaptionRowHeaderCell
        GroupCaptionPlusMinusCell
        GroupPreviewCell
        GroupIndentCell
        SummaryFieldCell
        SummaryEmptyCell
        TopLeftHeaderCell
        TopLeftCell
        SummaryCell
        StackedHeaderRowCell
        StackedHeaderRowBottomCell
        FilterBarCell
        AddNewRecordFieldCell
    End Enum

    ''' <summary>The table of a GridGroupingControl.</summary>
    Public Class GridTable
        Inherits Table
        Friend Sub New(g As GridGroupingControl)
            MyBase.New(g)
        End Sub
    End Class

    ''' <summary>Styles by kind of cell; only the values set are applied.</summary>
    Public Class GridTableDescriptorAppearance
        Public Property AnyCell As New GridStyleInfo
        Public Property AnyRecordFieldCell As New GridStyleInfo
        Public Property RecordFieldCell As New GridStyleInfo
        Public Property AlternateRecordFieldCell As New GridStyleInfo
        Public Property ColumnHeaderCell As New GridStyleInfo
        Public Property AnyHeaderCell As New GridStyleInfo
        Public Property RowHeaderCell As New GridStyleInfo
        Public Property RecordRowHeaderCell As New GridStyleInfo
        Public Property AnySummaryCell As New GridStyleInfo
        Public Property SummaryFieldCell As New GridStyleInfo
        Public Property SummaryTitleCell As New GridStyleInfo
        Public Property GroupCaptionCell As New GridStyleInfo
        Public Property AnyGroupCaptionCell As New GridStyleInfo
        Public Property GroupCaptionSummaryCell As New GridStyleInfo
        Public Property GroupCaptionPlusMinusCell As New GridStyleInfo
        Public Property GroupPreviewCell As New GridStyleInfo
        Public Property GroupIndentCell As New GridStyleInfo
        Public Property TopLeftHeaderCell As New GridStyleInfo
        Public Property FilterBarCell As New GridStyleInfo
        Public Property AddNewRecordFieldCell As New GridStyleInfo
    End Class

    Public Class GridColumnDescriptor
        Friend Owner As GridTableDescriptor
        Private headV As String, widthV As Integer = -1
        Public Property Name As String
        Public Property MappingName As String
        Public Property AllowFilter As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property AllowGroupByColumn As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property Appearance As New GridTableDescriptorAppearance
        Public Property FieldDescriptor As FieldDescriptor
        Public Sub New()
        End Sub
        Public Sub New(name As String)
            Me.Name = name : MappingName = name
        End Sub
        Public Sub New(name As String, mappingName As String, headerText As String, readOnly_ As Boolean, width As Integer)
            Me.Name = name : Me.MappingName = mappingName : headV = headerText : [ReadOnly] = readOnly_ : widthV = width
        End Sub
        Public Function GetName() As String
            Return Name
        End Function
        Friend ReadOnly Property GridColumn As DataGridViewColumn
            Get
                Return Owner?.FindGridColumn(MappingName)
            End Get
        End Property
        Public Property HeaderText As String
            Get
                Return If(headV, Name)
            End Get
            Set(value As String)
                headV = value
                Dim c = GridColumn
                If c IsNot Nothing Then c.HeaderText = value
            End Set
        End Property
        Public Property Width As Integer
            Get
                Dim c = GridColumn
                Return If(c IsNot Nothing, c.Width, widthV)
            End Get
            Set(value As Integer)
                widthV = value
                Dim c = GridColumn
                If c IsNot Nothing AndAlso value > 0 Then c.Width = value
            End Set
        End Property
        Friend Sub ApplyTo(c As DataGridViewColumn)
            If headV IsNot Nothing Then c.HeaderText = headV
            If widthV > 0 Then c.Width = widthV
            c.ReadOnly = [ReadOnly]
            Appearance.AnyCell.ApplyTo(c.DefaultCellStyle)
            Appearance.AnyRecordFieldCell.ApplyTo(c.DefaultCellStyle)
            Appearance.ColumnHeaderCell.ApplyTo(c.HeaderCell.Style)
        End Sub
    End Class

    Public Class GridColumnDescriptorCollection
        Inherits List(Of GridColumnDescriptor)
        Friend Owner As GridTableDescriptor
        Default Public Overloads ReadOnly Property Item(name As String) As GridColumnDescriptor
            Get
                Return Find(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(c.MappingName, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
        Public Overloads Function Add(name As String) As Integer
            Add(New GridColumnDescriptor(name))
            Return Count - 1
        End Function
        Public Overloads Sub Add(c As GridColumnDescriptor)
            c.Owner = Owner
            MyBase.Add(c)
        End Sub
        Public Overloads Function IndexOf(name As String) As Integer
            Return FindIndex(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function Contains(name As String) As Boolean
            Return IndexOf(name) >= 0
        End Function
        Public Overloads Sub Remove(name As String)
            Dim i = IndexOf(name)
            If i >= 0 Then RemoveAt(i)
        End Sub
        Public Sub LoadDefault()
            Owner?.LoadColumns()
        End Sub
        Public Shadows Function GetEnumerator() As GridColumnDescriptorCollectionEnumerator
            Return New GridColumnDescriptorCollectionEnumerator(Me)
        End Function
    End Class

    Public Class GridColumnDescriptorCollectionEnumerator
        Implements IEnumerator(Of GridColumnDescriptor)
        Private ReadOnly items As List(Of GridColumnDescriptor)
        Private i As Integer = -1
        Friend Sub New(c As GridColumnDescriptorCollection)
            items = New List(Of GridColumnDescriptor)(c)
        End Sub
        Public ReadOnly Property Current As GridColumnDescriptor Implements IEnumerator(Of GridColumnDescriptor).Current
            Get
                Return items(i)
            End Get
        End Property
        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            i += 1
            Return i < items.Count
        End Function
        Public Sub Reset() Implements IEnumerator.Reset
            i = -1
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Names of the shown columns; removing a name hides that column.</summary>
    Public Class GridVisibleColumnDescriptorCollection
        Inherits List(Of String)
        Friend Owner As GridTableDescriptor
        Public Overloads Sub Add(name As String)
            If Not Contains(name) Then MyBase.Add(name)
            Owner?.ApplyVisibility()
        End Sub
        Public Overloads Sub Remove(name As String)
            Dim i = FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
            If i >= 0 Then RemoveAt(i)
            Owner?.ApplyVisibility()
        End Sub
        Public Overloads Sub Clear()
            MyBase.Clear()
            Owner?.ApplyVisibility()
        End Sub
        Public Sub LoadDefault()
            Owner?.LoadColumns()
        End Sub
    End Class

    Public Class SortColumnDescriptor
        Public Property Name As String
        Public Property SortDirection As ListSortDirection
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public Sub New(name As String, dir As ListSortDirection)
            Me.Name = name : SortDirection = dir
        End Sub
    End Class

    ''' <summary>Grouped (or sorted) columns; the grid is sorted by them.</summary>
    Public Class SortColumnDescriptorCollection
        Inherits List(Of SortColumnDescriptor)
        Friend Owner As GridTableDescriptor
        Public Overloads Sub Add(name As String)
            Add(New SortColumnDescriptor(name))
        End Sub
        Public Overloads Sub Add(name As String, dir As ListSortDirection)
            Add(New SortColumnDescriptor(name, dir))
        End Sub
        Public Overloads Sub Add(d As SortColumnDescriptor)
            MyBase.Add(d)
            Owner?.ApplySort()
        End Sub
        Public Overloads Sub Clear()
            MyBase.Clear()
            Owner?.ApplySort()
        End Sub
    End Class

    ''' <summary>One summary: Type over the column's values, shown through Format like "{Average:#,###}".</summary>
    Public Class GridSummaryColumnDescriptor
        Public Property Name As String
        Public Property SummaryType As SummaryType
        Public Property DataMember As String
        Public Property Format As String
        Public Property DisplayColumn As String
        Public Property Appearance As New GridTableDescriptorAppearance
        Public Sub New()
        End Sub
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public Sub New(name As String, type As SummaryType, dataMember As String, format As String)
            Me.Name = name : SummaryType = type : Me.DataMember = dataMember : Me.Format = format : DisplayColumn = dataMember
        End Sub
        ''' <summary>The summary text over the given records.</summary>
        Public Function GetDisplayText(records As IEnumerable(Of Record)) As String
            Dim nums As New List(Of Double), all As New List(Of Object)
            For Each r In records
                Dim v = r.GetValue(DataMember)
                If v Is Nothing OrElse IsDBNull(v) Then Continue For
                all.Add(v)
                Dim d As Double
                If Double.TryParse(Convert.ToString(v, Globalization.CultureInfo.InvariantCulture), Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, d) Then nums.Add(d)
            Next
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"Count", If(SummaryType = SummaryType.DistinctCount, all.Select(Function(o) o.ToString()).Distinct().Count(), all.Count)},
                {"Sum", nums.Sum()},
                {"Average", If(nums.Count = 0, 0.0, nums.Average())},
                {"Maximum", If(nums.Count = 0, 0.0, nums.Max())},
                {"Minimum", If(nums.Count = 0, 0.0, nums.Min())},
                {"DistinctCount", all.Select(Function(o) o.ToString()).Distinct().Count()}}
            Dim fmt = If(String.IsNullOrEmpty(Format), "{Sum}", Format)
            Return System.Text.RegularExpressions.Regex.Replace(fmt, "\{(\w+)(?::([^}]*))?\}",
                Function(m)
                    Dim v As Object = Nothing
                    If Not values.TryGetValue(m.Groups(1).Value, v) Then Return m.Value
                    Return If(m.Groups(2).Success, CType(v, IFormattable).ToString(m.Groups(2).Value, Nothing), v.ToString())
                End Function)
        End Function
    End Class

    Public Class GridSummaryColumnDescriptorCollection
        Inherits List(Of GridSummaryColumnDescriptor)
    End Class

    Public Class GridSummaryRowDescriptor
        Public Property Name As String
        Public Property Title As String
        Public Property TitleColumnCount As Integer
        Public Property Visible As Boolean = True
        Public ReadOnly Property SummaryColumns As New GridSummaryColumnDescriptorCollection
        Public Property Appearance As New GridTableDescriptorAppearance
        Public Sub New()
        End Sub
        Public Sub New(name As String)
            Me.Name = name
        End Sub
        Public Sub New(name As String, columns As GridSummaryColumnDescriptor())
            Me.Name = name
            SummaryColumns.AddRange(columns)
        End Sub
        Public Sub New(name As String, title As String, columns As GridSummaryColumnDescriptor())
            Me.New(name, columns)
            Me.Title = title
        End Sub
    End Class

    Public Class GridSummaryRowDescriptorCollection
        Inherits List(Of GridSummaryRowDescriptor)
        Friend Owner As GridTableDescriptor
        Public Overloads Sub Add(d As GridSummaryRowDescriptor)
            MyBase.Add(d)
            Owner?.Grid?.UpdateSummaries()
        End Sub
    End Class

    ''' <summary>
    ''' Of these options only ShowRowHeader and RecordRowHeight are read, once per binding in
    ''' OnBound; the others are stored without effect in this stub, unlike Syncfusion, where they
    ''' change selection, borders, colors and row heights of the grid.
    ''' </summary>
    Public Class GridTableOptions
        Public Property GridVisualStyles As Syncfusion.Windows.Forms.GridVisualStyles
        Public Property ListBoxSelectionMode As SelectionMode
        Public Property ShowRowHeader As Boolean = True
        Public Property GridLineBorder As GridBorder
        Public Property SelectionTextColor As Color
        Public Property SelectionBackColor As Color
        Public Property RecordRowHeight As Integer
        Public Property ColumnHeaderRowHeight As Integer
        Public Property AllowSelection As Object
        Public Property AllowSortColumns As Boolean = True
        Public Property ShowTreeLines As Boolean
        Public Property ShowRecordPreviewRow As Boolean
        Public Property CaptionRowHeight As Integer
        Public Property ColumnsMaxLengthStrategy As Object
        Public Property AllowDragColumns As Boolean = True
        Public Property ListBoxSelectionCurrentCellOptions As Object
        Public Property AllowDropDownCell As Boolean
        Public Property ShowTableIndent As Boolean
    End Class

    ''' <summary>
    ''' These options are stored but never read in this stub: summary rows are shown whenever a
    ''' visible SummaryRow has columns, even with ShowSummaries False, and no caption, filter bar or
    ''' add-new row is drawn, unlike Syncfusion, where each option changes the shown elements.
    ''' </summary>
    Public Class GridGroupOptions
        Public Property ShowAddNewRecordBeforeDetails As Boolean
        Public Property ShowAddNewRecordAfterDetails As Boolean
        Public Property ShowCaption As Boolean
        Public Property ShowCaptionPlusMinus As Boolean
        Public Property ShowCaptionSummaryCells As Boolean
        Public Property ShowSummaries As Boolean = True
        Public Property ShowFilterBar As Boolean
        Public Property ShowColumnHeaders As Boolean = True
        Public Property CaptionText As String
        Public Property CaptionSummaryRow As String
        Public Property ShowGroupHeader As Boolean
        Public Property ShowGroupFooter As Boolean
        Public Property ShowEmptyGroups As Boolean
    End Class

    ''' <summary>The columns, summaries and options of the bound table.</summary>
    Public Class GridTableDescriptor
        Friend Grid As GridGroupingControl
        Public Property Name As String = ""
        Public ReadOnly Property Columns As New GridColumnDescriptorCollection
        Public ReadOnly Property VisibleColumns As New GridVisibleColumnDescriptorCollection
        Public ReadOnly Property GroupedColumns As New SortColumnDescriptorCollection
        Public ReadOnly Property SortedColumns As New SortColumnDescriptorCollection
        Public ReadOnly Property SummaryRows As New GridSummaryRowDescriptorCollection
        Public ReadOnly Property Fields As New FieldDescriptorCollection
        Public Property Appearance As New GridTableDescriptorAppearance
        Public ReadOnly Property TableOptions As New GridTableOptions
        ''' <summary>
        ''' AllowNew, AllowEdit and AllowRemove are not passed to the DataGridView in this stub; the
        ''' new-row line stays off because the table control sets AllowUserToAddRows to False,
        ''' unlike Syncfusion, where AllowNew shows an add-new record row.
        ''' </summary>
        Public Property AllowNew As Boolean
        Public Property AllowEdit As Boolean = True
        Public Property AllowRemove As Boolean
        Public Property AllowCalculateMaxColumnWidth As Boolean
        ''' <summary>
        ''' Filters put in this list are never applied in this stub, so FilteredRecords only
        ''' reflects the DataGridView's row visibility, unlike Syncfusion, where RecordFilters hides
        ''' records that do not match.
        ''' </summary>
        Public Property RecordFilters As New List(Of Object)
        Friend Sub New(g As GridGroupingControl)
            Grid = g
            Columns.Owner = Me : VisibleColumns.Owner = Me : GroupedColumns.Owner = Me : SortedColumns.Owner = Me : SummaryRows.Owner = Me
        End Sub
        Friend Function FindGridColumn(name As String) As DataGridViewColumn
            If Grid Is Nothing OrElse name Is Nothing Then Return Nothing
            For Each c As DataGridViewColumn In Grid.TableControl.Columns
                If String.Equals(c.DataPropertyName, name, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function
        ''' <summary>Columns, fields and visible columns from the grid's bound columns.</summary>
        Friend Sub LoadColumns()
            Dim names = Grid.TableControl.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.DataPropertyName).ToList()
            If names.Count > 0 AndAlso names.SequenceEqual(Columns.Select(Function(c) c.MappingName)) Then
                For Each c In Columns
                    Dim gc = FindGridColumn(c.MappingName)
                    If gc IsNot Nothing Then c.ApplyTo(gc)
                Next
                ApplyVisibility()
                Return
            End If
            Dim keep As New Dictionary(Of String, GridColumnDescriptor)(StringComparer.OrdinalIgnoreCase)
            For Each c In Columns
                If c.MappingName IsNot Nothing Then keep(c.MappingName) = c
            Next
            Columns.Clear() : Fields.Clear() : VisibleColumns.Clear()
            For Each gc As DataGridViewColumn In Grid.TableControl.Columns
                Dim n = gc.DataPropertyName
                Dim d As GridColumnDescriptor = Nothing
                If Not keep.TryGetValue(n, d) Then d = New GridColumnDescriptor(n)
                Dim f As New FieldDescriptor(n) With {.FieldPropertyType = gc.ValueType}
                d.FieldDescriptor = f
                Columns.Add(d) : Fields.Add(f) : VisibleColumns.Add(n)
                d.ApplyTo(gc)
            Next
        End Sub
        Friend Sub ApplyVisibility()
            If Grid Is Nothing Then Return
            For Each c As DataGridViewColumn In Grid.TableControl.Columns
                c.Visible = VisibleColumns.Exists(Function(n) String.Equals(n, c.DataPropertyName, StringComparison.OrdinalIgnoreCase))
            Next
        End Sub
        Friend Sub ApplySort()
            ' Sorting works only when the source list is a DataView; a DataTable source qualifies
            ' through its DefaultView, but for other lists the sort columns are ignored in this
            ' stub, unlike Syncfusion, which sorts records of any bound list.
            Dim dv = TryCast(Grid?.SourceList, DataView)
            If dv Is Nothing Then Return
            ' Names that are not columns of the DataView's table are dropped instead of raising an
            ' error; for example, grouping on "Region" and sorting on "Amount" descending gives
            ' the sort string "[Region],[Amount] DESC".
            Dim keys = GroupedColumns.Concat(SortedColumns).Where(Function(s) dv.Table.Columns.Contains(s.Name)).
                Select(Function(s) "[" & s.Name & "]" & If(s.SortDirection = ListSortDirection.Descending, " DESC", ""))
            dv.Sort = String.Join(",", keys)
        End Sub
    End Class

    Public Class GridTableCellIdentity
        Public Property Column As GridColumnDescriptor
        Public Property DisplayElement As Element
        Public Property TableCellType As GridTableCellType
        Public Property RowIndex As Integer
        Public Property ColIndex As Integer
        Public Property Table As Table
        Public Property SummaryColumn As GridSummaryColumnDescriptor
        Public Property SummaryRow As GridSummaryRowDescriptor
    End Class

    Public Class GridTableCellStyleInfo
        Inherits GridStyleInfo
        Public Property TableCellIdentity As New GridTableCellIdentity
        Public Sub New()
        End Sub
    End Class

    Public Class GridTableModel
        Inherits GridModel
        Friend TC As GridTableControl
        Default Public Shadows ReadOnly Property Item(row As Integer, col As Integer) As GridTableCellStyleInfo
            Get
                Return TC.GetTableViewStyleInfo(row, col)
            End Get
        End Property
        Public ReadOnly Property Table As Table
            Get
                Return TC.Owner.Table
            End Get
        End Property
    End Class

    ''' <summary>The grid part of a GridGroupingControl: row 0 is the header, row n the n-th shown record; columns count from 0.</summary>
    Public Class GridTableControl
        Inherits GridControlBase
        Friend Owner As GridGroupingControl
        Public Shadows ReadOnly Property Model As GridTableModel
        Friend Sub New(owner As GridGroupingControl)
            Me.Owner = owner
            Model = New GridTableModel With {.TC = Me, .Grid = Nothing}
            AllowUserToAddRows = False
            AutoGenerateColumns = True
        End Sub
        Friend Overrides ReadOnly Property IsDataBound As Boolean
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property Table As GridTable
            Get
                Return Owner.Table
            End Get
        End Property
        Public ReadOnly Property TableDescriptor As GridTableDescriptor
            Get
                Return Owner.TableDescriptor
            End Get
        End Property
        Public ReadOnly Property GroupingControl As GridGroupingControl
            Get
                Return Owner
            End Get
        End Property
        Friend ReadOnly Property FirstVisibleColumn As Integer
            Get
                For Each c As DataGridViewColumn In Columns
                    If c.Visible Then Return c.Index
                Next
                Return 0
            End Get
        End Property
        Public Shadows Function PointToRowCol(pt As Point, ByRef rowIndex As Integer, ByRef colIndex As Integer) As Boolean
            Dim h = HitTest(pt.X, pt.Y)
            rowIndex = h.RowIndex + 1 : colIndex = h.ColumnIndex
            Return h.Type <> DataGridViewHitTestType.None
        End Function

        ''' <summary>The style of a cell as shown, with its identity; QueryCellStyleInfo may change it.</summary>
        Public Function GetTableViewStyleInfo(row As Integer, col As Integer) As GridTableCellStyleInfo
            Dim s As New GridTableCellStyleInfo
            Dim id = s.TableCellIdentity
            id.RowIndex = row : id.ColIndex = col : id.Table = Owner.Table
            Dim gc As DataGridViewColumn = If(col >= 0 AndAlso col < Columns.Count, Columns(col), Nothing)
            If gc IsNot Nothing Then id.Column = Owner.TableDescriptor.Columns(gc.DataPropertyName)
            If row = 0 Then
                id.TableCellType = GridTableCellType.ColumnHeaderCell
                id.DisplayElement = New Element(DisplayElementKind.ColumnHeader, Nothing, Owner.Table.TopLevelGroup, Owner.Table)
                If gc IsNot Nothing Then s.Store.Values("CellValue") = gc.HeaderText
                s.ModifyStyle(Owner.TableDescriptor.Appearance.ColumnHeaderCell)
                If id.Column IsNot Nothing Then s.ModifyStyle(id.Column.Appearance.ColumnHeaderCell)
            ElseIf row >= 1 AndAlso row <= Rows.Count Then
                Dim r = Rows(row - 1)
                id.TableCellType = If(row Mod 2 = 0, GridTableCellType.AlternateRecordFieldCell, GridTableCellType.RecordFieldCell)
                id.DisplayElement = New Record(r.DataBoundItem, Owner.Table.TopLevelGroup, Owner.Table)
                Dim ap = Owner.TableDescriptor.Appearance
                s.ModifyStyle(ap.AnyCell) : s.ModifyStyle(ap.AnyRecordFieldCell)
                s.ModifyStyle(If(row Mod 2 = 0, ap.AlternateRecordFieldCell, ap.RecordFieldCell))
                If id.Column IsNot Nothing Then s.ModifyStyle(id.Column.Appearance.AnyCell) : s.ModifyStyle(id.Column.Appearance.AnyRecordFieldCell)
                If gc IsNot Nothing Then
                    s.Store.Values("CellValue") = r.Cells(col).Value
                End If
            End If
            Owner.OnQueryCellStyleInfo(New GridTableCellStyleInfoEventArgs(s))
            If row >= 1 AndAlso row <= Rows.Count AndAlso gc IsNot Nothing Then
                Dim cell = Rows(row - 1).Cells(col)
                s.Sink = Sub(v) cell.Value = v
            End If
            Return s
        End Function

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim s = GetTableViewStyleInfo(e.RowIndex + 1, e.ColumnIndex)
            s.ApplyTo(e.CellStyle)
            If Not Equals(s.CellValue, e.Value) AndAlso Not (s.CellValue Is Nothing AndAlso IsDBNull(e.Value)) Then e.Value = s.CellValue
            Dim cb = s.CheckBoxOptions
            If s.CellType = "CheckBox" AndAlso cb IsNot Nothing Then
                e.Value = If(Convert.ToString(e.Value) = cb.CheckedValue OrElse Convert.ToString(e.Value) = "True", ChrW(&H2611), ChrW(&H2610)) : e.FormattingApplied = True
            ElseIf Not String.IsNullOrEmpty(s.Format) AndAlso TypeOf e.Value Is IFormattable Then
                e.Value = CType(e.Value, IFormattable).ToString(s.Format, Nothing) : e.FormattingApplied = True
            End If
        End Sub
        Protected Overrides Sub OnColumnWidthChanged(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnWidthChanged(e)
            Owner?.LayoutSummaries()
        End Sub
    End Class

    ''' <summary>A grid showing the rows of its DataSource (DataTable, DataView or list), with summary rows under it.</summary>
    Public Class GridGroupingControl
        Inherits UserControl
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        ''' <summary>
        ''' BeginInit and EndInit are empty in this stub, so property changes made between them take
        ''' effect at once instead of being held back until EndInit.
        ''' </summary>
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
        Public ReadOnly Property TableControl As GridTableControl
        Public ReadOnly Property Table As GridTable
        Public ReadOnly Property TableDescriptor As GridTableDescriptor
        ''' <summary>
        ''' The panel stays empty in this stub: dropping column headers on it does not group the
        ''' grid, unlike Syncfusion's group drop area, where that groups the records by the dropped
        ''' column.
        ''' </summary>
        Public ReadOnly Property GroupDropPanel As New Panel With {.Dock = DockStyle.Top, .Height = 30, .Visible = False, .BackColor = SystemColors.ControlLight}
        Private ReadOnly summaryGrid As New DataGridView With {.Dock = DockStyle.Bottom, .Height = 0, .ReadOnly = True, .AllowUserToAddRows = False,
            .ColumnHeadersVisible = False, .RowHeadersVisible = False, .ScrollBars = ScrollBars.None, .Visible = False, .BackgroundColor = SystemColors.Control}
        Private src As Object
        Public ReadOnly Property TopLevelGroupOptions As New GridGroupOptions
        Public ReadOnly Property ChildGroupOptions As New GridGroupOptions
        Public ReadOnly Property NestedTableGroupOptions As New GridGroupOptions
        Public Property GridVisualStyles As Syncfusion.Windows.Forms.GridVisualStyles
        Public Property VersionInfo As String
        Public Property UseRightToLeftCompatibleTextBox As Boolean
        Public Property ShowCurrentCellBorderBehavior As GridShowCurrentCellBorder
        Public Property AlphaBlendSelectionColor As Color
        Public Property AllowProportionalColumnSizing As Boolean
        Public Property Office2007ScrollBarsColorScheme As Syncfusion.Windows.Forms.Office2007ColorScheme
        Public Property Office2007ScrollBars As Boolean
        Public Property ColorStyles As Syncfusion.Windows.Forms.ColorStyles
        Public Property UseInvariantCulture As Boolean
        Public Property GridOfficeScrollBars As Object
        Public Property DefaultGridBorderStyle As GridBorderStyle
        Public Property OptimizeFilterPerformance As Boolean
        Public Property ThemesEnabled As Boolean
        Public Property BackColorSetting As Object

        Public Event QueryCellStyleInfo As GridTableCellStyleInfoEventHandler
        Public Event TableControlCellCursor As GridTableControlCellCursorEventHandler
        Public Event TableControlCheckBoxClick As GridTableControlCellClickEventHandler
        Public Event TableControlCellClick As GridTableControlCellClickEventHandler
        Public Event TableControlCellDoubleClick As GridTableControlCellClickEventHandler
        Public Event TableControlMouseDown As GridTableControlMouseEventHandler
        Public Event TableControlCurrentCellEditingComplete As GridTableControlEventHandler
        Public Event TableControlCurrentCellChanged As GridTableControlEventHandler
        Public Event SelectedRecordsChanged As EventHandler

        Public Sub New()
            TableControl = New GridTableControl(Me) With {.Dock = DockStyle.Fill, .BackgroundColor = SystemColors.Window}
            Table = New GridTable(Me)
            TableDescriptor = New GridTableDescriptor(Me)
            Controls.Add(TableControl) : Controls.Add(summaryGrid) : Controls.Add(GroupDropPanel)
            AddHandler TableControl.DataBindingComplete, Sub() OnBound()
            AddHandler TableControl.CellMouseClick, AddressOf OnCellMouseClick
            AddHandler TableControl.CellMouseDoubleClick, Sub(s, e) RaiseEvent TableControlCellDoubleClick(Me, New GridTableControlCellClickEventArgs(TableControl, New GridCellClickEventArgs(e.RowIndex + 1, e.ColumnIndex, e)))
            AddHandler TableControl.MouseDown, Sub(s, e) RaiseEvent TableControlMouseDown(Me, New GridTableControlMouseEventArgs(TableControl, e))
            AddHandler TableControl.CellMouseMove, AddressOf OnCellMouseMove
            AddHandler TableControl.CellEndEdit, AddressOf OnCellEndEdit
            AddHandler TableControl.CurrentCellChanged, Sub() RaiseEvent TableControlCurrentCellChanged(Me, New GridTableControlEventArgs(TableControl))
            AddHandler TableControl.SelectionChanged, Sub() RaiseEvent SelectedRecordsChanged(Me, EventArgs.Empty)
            AddHandler TableControl.Sorted, Sub() UpdateSummaries()
        End Sub

        ''' <summary>A DataTable, DataView or list; its rows are shown.</summary>
        Public Property DataSource As Object
            Get
                Return src
            End Get
            Set(value As Object)
                src = value
                Dim dt = TryCast(value, DataTable)
                If dt IsNot Nothing Then TableDescriptor.Name = dt.TableName
                Dim dv = TryCast(value, DataView)
                If dv IsNot Nothing AndAlso dv.Table IsNot Nothing Then TableDescriptor.Name = dv.Table.TableName
                TableControl.DataSource = Nothing
                TableControl.DataSource = value
                If TableControl.Columns.Count > 0 Then OnBound()
                If value Is Nothing Then TableDescriptor.Columns.Clear() : TableDescriptor.SummaryRows.Clear() : UpdateSummaries()
            End Set
        End Property
        ''' <summary>
        ''' Stored but never read in this stub, so a DataSet source is not narrowed to the named
        ''' table, unlike Syncfusion, where DataMember chooses the list inside the DataSource.
        ''' </summary>
        Public Property DataMember As String
        ''' <summary>The rows of the source as a list (the DataTable's default view for a DataTable).</summary>
        Friend ReadOnly Property SourceList As IEnumerable
            Get
                Dim dt = TryCast(src, DataTable)
                If dt IsNot Nothing Then Return dt.DefaultView
                Dim ls = TryCast(src, IListSource)
                If ls IsNot Nothing Then Return ls.GetList()
                Return TryCast(src, IEnumerable)
            End Get
        End Property
        Public ReadOnly Property TableModel As GridTableModel
            Get
                Return TableControl.Model
            End Get
        End Property
        Public ReadOnly Property TableOptions As GridTableOptions
            Get
                Return TableDescriptor.TableOptions
            End Get
        End Property
        Public ReadOnly Property Appearance As GridTableDescriptorAppearance
            Get
                Return TableDescriptor.Appearance
            End Get
        End Property
        ''' <summary>
        ''' The name is ignored in this stub and the single table descriptor is always returned,
        ''' unlike Syncfusion, which looks up the descriptor of the named table, such as a nested
        ''' related table.
        ''' </summary>
        Public Function GetTableDescriptor(name As String) As GridTableDescriptor
            Return TableDescriptor
        End Function
        ''' <summary>
        ''' As with GetTableDescriptor, the name is ignored and the one top-level table is returned
        ''' whatever name is passed.
        ''' </summary>
        Public Function GetTable(name As String) As GridTable
            Return Table
        End Function
        Public Property ShowGroupDropArea As Boolean
            Get
                Return GroupDropPanel.Visible
            End Get
            Set(value As Boolean)
                GroupDropPanel.Visible = value
            End Set
        End Property
        Public Property ShowNavigationBar As Boolean
        Public Property TopLevelGroupOptionsShowCaption As Boolean
        ''' <summary>
        ''' Besides repainting, Refresh recomputes the summary rows here, so code that edits the
        ''' source directly can call it to bring the totals up to date.
        ''' </summary>
        Public Overrides Sub Refresh()
            MyBase.Refresh()
            UpdateSummaries()
        End Sub

        Private Sub OnBound()
            TableDescriptor.LoadColumns()
            TableDescriptor.ApplySort()
            TableControl.RowHeadersVisible = TableOptions.ShowRowHeader
            If TableOptions.RecordRowHeight > 0 Then TableControl.RowTemplate.Height = TableOptions.RecordRowHeight
            If AllowProportionalColumnSizing Then TableControl.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            For i = 0 To TableControl.Columns.Count - 1
                Dim w = TableModel.ColWidths(i)
            Next
            UpdateSummaries()
        End Sub

        ''' <summary>Recomputes the summary rows over the shown records and shows them under the grid.</summary>
        Friend Sub UpdateSummaries()
            Dim rows = TableDescriptor.SummaryRows.Where(Function(r) r.Visible AndAlso r.SummaryColumns.Count > 0).ToList()
            summaryGrid.Rows.Clear() : summaryGrid.Columns.Clear()
            If rows.Count = 0 OrElse TableControl.Columns.Count = 0 Then summaryGrid.Visible = False : Return
            For Each c As DataGridViewColumn In TableControl.Columns
                summaryGrid.Columns.Add(New DataGridViewTextBoxColumn With {.Name = c.DataPropertyName, .Width = c.Width, .Visible = c.Visible})
            Next
            Dim recs = Table.FilteredRecords
            For Each sr In rows
                Dim i = summaryGrid.Rows.Add()
                For Each sc In sr.SummaryColumns
                    Dim col = summaryGrid.Columns(If(sc.DisplayColumn, sc.DataMember))
                    If col IsNot Nothing Then summaryGrid.Rows(i).Cells(col.Index).Value = sc.GetDisplayText(recs)
                Next
            Next
            summaryGrid.Height = rows.Count * summaryGrid.RowTemplate.Height + 4
            summaryGrid.Visible = True
            LayoutSummaries()
        End Sub
        Friend Sub LayoutSummaries()
            summaryGrid.RowHeadersVisible = TableControl.RowHeadersVisible
            For i = 0 To Math.Min(summaryGrid.Columns.Count, TableControl.Columns.Count) - 1
                summaryGrid.Columns(i).Width = TableControl.Columns(i).Width
                summaryGrid.Columns(i).Visible = TableControl.Columns(i).Visible
            Next
        End Sub

        Friend Sub OnQueryCellStyleInfo(e As GridTableCellStyleInfoEventArgs)
            RaiseEvent QueryCellStyleInfo(Me, e)
        End Sub
        Private Sub OnCellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim a As New GridTableControlCellClickEventArgs(TableControl, New GridCellClickEventArgs(e.RowIndex + 1, e.ColumnIndex, e))
            RaiseEvent TableControlCellClick(Me, a)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim s = TableControl.GetTableViewStyleInfo(e.RowIndex + 1, e.ColumnIndex)
            If s.CellType = "CheckBox" Then
                Dim cb = If(s.CheckBoxOptions, New GridCheckBoxCellInfo("1", "0", "", True))
                Dim isOn = Convert.ToString(s.CellValue) = cb.CheckedValue OrElse Convert.ToString(s.CellValue) = "True"
                Try
                    s.CellValue = If(isOn, cb.UncheckedValue, cb.CheckedValue)
                Catch
                End Try
                RaiseEvent TableControlCheckBoxClick(Me, a)
                UpdateSummaries()
            End If
        End Sub
        Private Sub OnCellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs)
            Dim a As New GridTableControlCellCursorEventArgs(TableControl, New GridCellCursorEventArgs(e.RowIndex + 1, e.ColumnIndex, Cursors.Default))
            RaiseEvent TableControlCellCursor(Me, a)
            If a.Inner.Cancel AndAlso a.Inner.Cursor IsNot Nothing Then TableControl.Cursor = a.Inner.Cursor Else TableControl.Cursor = Cursors.Default
        End Sub
        Private Sub OnCellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
            Dim r = TableControl.Rows(e.RowIndex)
            Dim rec As New Record(r.DataBoundItem, Table.TopLevelGroup, Table)
            Dim name = TableControl.Columns(e.ColumnIndex).DataPropertyName
            Dim props = Table.CurrentRecordManager.Properties
            props.RemoveAll(Function(p) p.Record Is Nothing OrElse p.Record.Data IsNot rec.Data)
            props.Add(New CurrentRecordProperty With {.FieldDescriptor = New FieldDescriptor(name), .Record = rec, .IsModified = True, .ModifiedValue = r.Cells(e.ColumnIndex).Value})
            RaiseEvent TableControlCurrentCellEditingComplete(Me, New GridTableControlEventArgs(TableControl))
            UpdateSummaries()
        End Sub
    End Class

    ' ---- event arguments and delegates ----
    Public Class GridTableCellStyleInfoEventArgs
        Inherits EventArgs
        Public ReadOnly Property Style As GridTableCellStyleInfo
        Public Property Handled As Boolean
        Public Sub New(style As GridTableCellStyleInfo)
            Me.Style = style
        End Sub
        Public ReadOnly Property TableCellIdentity As GridTableCellIdentity
            Get
                Return Style.TableCellIdentity
            End Get
        End Property
    End Class
    Public Class GridTableControlEventArgs
        Inherits EventArgs
        Public ReadOnly Property TableControl As GridTableControl
        Public Sub New(tc As GridTableControl)
            TableControl = tc
        End Sub
    End Class
    Public Class GridTableControlCellClickEventArgs
        Inherits GridTableControlEventArgs
        Public ReadOnly Property Inner As GridCellClickEventArgs
        Public Sub New(tc As GridTableControl, inner As GridCellClickEventArgs)
            MyBase.New(tc)
            Me.Inner = inner
        End Sub
    End Class
    Public Class GridTableControlCellCursorEventArgs
        Inherits GridTableControlEventArgs
        Public ReadOnly Property Inner As GridCellCursorEventArgs
        Public Sub New(tc As GridTableControl, inner As GridCellCursorEventArgs)
            MyBase.New(tc)
            Me.Inner = inner
        End Sub
    End Class
    Public Class GridTableControlMouseEventArgs
        Inherits GridTableControlEventArgs
        Public ReadOnly Property Inner As MouseEventArgs
        Public Sub New(tc As GridTableControl, inner As MouseEventArgs)
            MyBase.New(tc)
            Me.Inner = inner
        End Sub
    End Class

    Public Delegate Sub GridTableCellStyleInfoEventHandler(sender As Object, e As GridTableCellStyleInfoEventArgs)
    Public Delegate Sub GridTableControlEventHandler(sender As Object, e As GridTableControlEventArgs)
    Public Delegate Sub GridTableControlCellClickEventHandler(sender As Object, e As GridTableControlCellClickEventArgs)
    Public Delegate Sub GridTableControlCellCursorEventHandler(sender As Object, e As GridTableControlCellCursorEventArgs)
    Public Delegate Sub GridTableControlMouseEventHandler(sender As Object, e As GridTableControlMouseEventArgs)
End Namespace
