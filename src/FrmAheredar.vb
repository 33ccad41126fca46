' Base form for list and maintenance screens. Each toolbar button only calls an Overridable hook
' (Insert, Modify, Copy, View, Delete, Print), and those hooks are empty here, so a derived form
' must override them to get any behaviour. On Load the form sets how dgvGeneral sizes itself and
' stops users adding or deleting rows. It also prepares three public column templates.
' assemblyGridPredefinida lets a form give another grid the look and behaviour of a reference
' grid, then applies a few fixed overrides.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Public Class FrmAheredar

    Private TipoUsuarioID As Integer
    ''' <summary>
    ''' Column templates whose DefaultCellStyle is set only in FrmAheredar_Load, so their formats
    ''' and alignment exist only after Load has run; nothing here adds them to a grid.
    ''' </summary>
    Public ColumnaDecimal As New DataGridViewColumn
    Public ColumnaDerecha As New DataGridViewColumn
    Public ColumnaMiles As New DataGridViewColumn

    Private Sub FrmAheredar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, "")

        ' Headers and columns size to their content, and users cannot add or delete rows.
        dgvGeneral.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        dgvGeneral.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dgvGeneral.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        dgvGeneral.AllowUserToAddRows = False
        dgvGeneral.AllowUserToDeleteRows = False

        With Me.ColumnaDecimal.DefaultCellStyle
            ' The zero placeholders force at least two integer digits and exactly two decimals:
            ' 5.5 shows as "05.50" and 123.456 as "123.46". Like any format string, it applies
            ' only to numeric cell values.
            .Format = "0#.#0"
            .Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.ColumnaDerecha.DefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.ColumnaMiles.DefaultCellStyle
            ' Digit grouping with no decimals, using the culture's group separator: 1234567.8
            ' shows as "1,234,568". With no zero placeholder, a value of 0 shows as an empty
            ' string.
            .Format = "###,###,###"
            .Alignment = DataGridViewContentAlignment.MiddleRight
        End With

    End Sub

    ''' <summary>
    ''' Copies behaviour, layout and style properties from grillaRef onto grilla one by one. The
    ''' cell-style properties are class instances, so both grids are handed the same style objects
    ''' rather than copies.
    ''' </summary>
    Public Sub assemblyGridPredefinida(grillaRef As DataGridView, ByRef grilla As DataGridView)

        With grilla
            .AccessibleDescription = grillaRef.AccessibleDescription
            .AllowUserToAddRows = grillaRef.AllowUserToAddRows
            .AllowUserToDeleteRows = grillaRef.AllowUserToDeleteRows
            .AllowUserToOrderColumns = grillaRef.AllowUserToOrderColumns
            .AllowUserToResizeColumns = grillaRef.AllowUserToResizeColumns
            .AllowUserToResizeRows = grillaRef.AllowUserToResizeRows
            .AlternatingRowsDefaultCellStyle = grillaRef.AlternatingRowsDefaultCellStyle
            .Anchor = grillaRef.Anchor
            .AutoGenerateColumns = grillaRef.AutoGenerateColumns
            .AutoSize = grillaRef.AutoSize
            .AutoSizeColumnsMode = grillaRef.AutoSizeColumnsMode
            .AutoSizeRowsMode = grillaRef.AutoSizeRowsMode
            .BackgroundColor = grillaRef.BackgroundColor
            .BorderStyle = grillaRef.BorderStyle
            .CellBorderStyle = grillaRef.CellBorderStyle
            .ClipboardCopyMode = grillaRef.ClipboardCopyMode
            .ColumnHeadersBorderStyle = grillaRef.ColumnHeadersBorderStyle
            .ColumnHeadersDefaultCellStyle = grillaRef.ColumnHeadersDefaultCellStyle
            ' Centres the header text on grilla whatever alignment the reference grid uses.
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersHeight = grillaRef.ColumnHeadersHeight
            .ColumnHeadersHeightSizeMode = grillaRef.ColumnHeadersHeightSizeMode
            .ColumnHeadersVisible = grillaRef.ColumnHeadersVisible
            .ContextMenuStrip = grillaRef.ContextMenuStrip
            .Cursor = grillaRef.Cursor
            .DefaultCellStyle = grillaRef.DefaultCellStyle
            .Dock = .Dock
            .EditMode = grillaRef.EditMode
            .Enabled = grillaRef.Enabled
            If grillaRef.FirstDisplayedCell IsNot Nothing Then .FirstDisplayedCell = grillaRef.FirstDisplayedCell ' Mono throws on Nothing (.NET takes it)
            .Font = grillaRef.Font
            .ForeColor = grillaRef.ForeColor
            .GridColor = grillaRef.GridColor
            .HorizontalScrollingOffset = grillaRef.HorizontalScrollingOffset

            .MaximumSize = grillaRef.MaximumSize
            .MinimumSize = grillaRef.MinimumSize
            .MultiSelect = grillaRef.MultiSelect
            ' Setting Parent moves grilla into the same container as the reference grid, where
            ' Anchor and TabIndex then take effect.
            .Parent = grillaRef.Parent
            .ReadOnly = grillaRef.ReadOnly
            .Region = grillaRef.Region
            .RowHeadersBorderStyle = grillaRef.RowHeadersBorderStyle
            .RowHeadersDefaultCellStyle = grillaRef.RowHeadersDefaultCellStyle
            .RowsDefaultCellStyle = grillaRef.RowsDefaultCellStyle
            .ScrollBars = grillaRef.ScrollBars
            .ShowCellErrors = grillaRef.ShowCellErrors
            .ShowCellToolTips = grillaRef.ShowCellToolTips
            .ShowEditingIcon = grillaRef.ShowEditingIcon
            .ShowRowErrors = grillaRef.ShowRowErrors
            .StandardTab = grillaRef.StandardTab
            .TabIndex = grillaRef.TabIndex
            .TabStop = grillaRef.TabStop
            .TopLeftHeaderCell = grillaRef.TopLeftHeaderCell
            .VirtualMode = grillaRef.VirtualMode

            'sobrecargas
            .RowHeadersWidth = 14
            .RowsDefaultCellStyle = grillaRef.RowsDefaultCellStyle
        End With
    End Sub

    ''' <summary>
    ''' Each button handler below calls one of these hooks. Because the base bodies are empty, a
    ''' click does nothing until a subclass overrides the matching method.
    ''' </summary>
    Public Overridable Sub Insert()

    End Sub


    Public Overridable Sub Modify()

    End Sub
    Public Overridable Sub Copy()

    End Sub
    Public Overridable Sub View()

    End Sub

    Public Overridable Sub Delete()

    End Sub

    Public Overridable Sub Print()

    End Sub

    Private Sub butNuevo_Click(sender As Object, e As EventArgs) Handles butNuevo.Click
        Insert()
    End Sub

    Private Sub butModificar_Click(sender As Object, e As EventArgs) Handles butModificar.Click
        Modify()
    End Sub

    Private Sub butVer_Click(sender As Object, e As EventArgs) Handles butVer.Click
        View()
    End Sub

    Private Sub butEliminar_Click(sender As Object, e As EventArgs) Handles butEliminar.Click
        Delete()
    End Sub

    Private Sub butImprimir_Click(sender As Object, e As EventArgs) Handles butImprimir.Click
        Print()
    End Sub

    ''' <summary>
    ''' Only the exit button acts by itself here: it closes the form without calling any hook.
    ''' </summary>
    Private Sub butSalir_Click(sender As Object, e As EventArgs) Handles butSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The tbCopy toolbar item is the only route to the Copy hook.
    ''' </summary>
    Private Sub duplicar_Click(sender As Object, e As EventArgs) Handles tbCopy.Click
        Copy()
    End Sub

End Class
