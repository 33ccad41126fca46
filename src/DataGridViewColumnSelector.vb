' Used by the tactic result grids: a right-click on the column headers opens a
' checked list that shows or hides the grid's columns.
Namespace DGVColumnSelector

    ''' <summary>
    ''' Adds a right-click popup to a DataGridView that lists every column header with a check box,
    ''' and checking or unchecking an entry shows or hides that column. The constructor places the
    ''' CheckedListBox inside a ToolStripDropDown and wires both events. Each header right-click
    ''' rebuilds the list from the grid's current columns, so list index and column index always
    ''' match.
    ''' </summary>
    Public Class DataGridViewColumnSelector
        Private ReadOnly _grid As DataGridView
        Private ReadOnly _list As New CheckedListBox With {.CheckOnClick = True, .BorderStyle = BorderStyle.None}
        Private ReadOnly _popup As New ToolStripDropDown With {.Padding = Padding.Empty}

        Public Property MaxHeight As Integer = 300
        Public Property Width As Integer = 200

        Public Sub New(ByVal grid As DataGridView)
            _grid = grid
            _popup.Items.Add(New ToolStripControlHost(_list) With {.Padding = Padding.Empty, .AutoSize = False})
            AddHandler _list.ItemCheck, AddressOf List_ItemCheck
            AddHandler _grid.CellMouseClick, AddressOf Grid_CellMouseClick
        End Sub

        Private Sub Grid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            ' RowIndex -1 is the header row, so left clicks and clicks on data cells open nothing.
            If e.Button <> MouseButtons.Right OrElse e.RowIndex <> -1 Then Exit Sub
            _list.Items.Clear()
            For Each c As DataGridViewColumn In _grid.Columns
                _list.Items.Add(c.HeaderText, c.Visible)
            Next
            ' The height is one ItemHeight per column plus 7 pixels, capped at MaxHeight. With a
            ' 16-pixel item height, 10 columns give 167 and 30 columns give 487, which is cut to
            ' 300.
            Dim h As Integer = Math.Min(MaxHeight, _list.Items.Count * _list.ItemHeight + 7)
            _list.Size = New Size(Width, h)
            _popup.Items(0).Size = _list.Size
            _popup.Show(Cursor.Position)
        End Sub

        Private Sub List_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
            ' ItemCheck fires before the item's state changes, so NewValue, not the list's current
            ' state, gives the new visibility.
            _grid.Columns(e.Index).Visible = (e.NewValue = CheckState.Checked)
        End Sub
    End Class

End Namespace
