' Shows the TEMPLATES rows whose New_tactica is 0 in a read-only grid, and opens FrmEntTemplates
' as a modal dialog to insert, copy, modify or view a template. Copy, Modify and View read the
' selected row through the BindingSource position and pass its cells to CargarDatos. After the
' dialog closes, Insert, Copy and Modify reload the typed table so that any changes appear in the
' grid. Delete removes the TEMPLATE_ALTER rows before the TEMPLATES row and then reloads. Every
' path shares the field dtsTipUsu, which is refilled in place and never replaced.
Imports System.Data.SqlClient
Public Class FrmTemplates
    Inherits ZALLALIA.FrmAheredar
    ''' <summary>
    ''' This is the table bound in Load. Because MostrarTodosTemplates clears and refills it instead
    ''' of assigning a new table, GeneralBindingSource stays attached to the same object across
    ''' every reload.
    ''' </summary>
    Dim dtsTipUsu As ZALLALIA.dtsTemplates.TemplatesDataTable = New dtsTemplates.TemplatesDataTable
    ''' <summary>
    ''' The ByRef parameter has the same name as the field and hides it. Each caller passes the
    ''' field itself.
    ''' </summary>
    Public Sub MostrarTodosTemplates(ByRef dtsTipUsu As ZALLALIA.dtsTemplates.TemplatesDataTable)
        Dim dtTemplates As DataTable = New DataTable
        dtTemplates = BD.QueryView("Select * From TEMPLATES where New_tactica=0")
        ' Clearing first keeps a reload from adding a second copy of every row.
        dtsTipUsu.Clear()
        For n As Integer = 0 To dtTemplates.Rows.Count - 1
            Dim common_row As ZALLALIA.dtsTemplates.TemplatesRow = dtsTipUsu.NewTemplatesRow()
            ' Columns are read by ordinal, in the order id, name, New_tactica, For_Tactics,
            ' Area_RO, so the column order of TEMPLATES must stay the same. The first three are
            ' converted directly. Columns 3 and 4 are passed through Class1.NZ with True and "" as
            ' the second argument.
            common_row.Template_ID = CStr(dtTemplates.Rows(n).Item(0))
            common_row.Template_Name = CStr(dtTemplates.Rows(n).Item(1))
            common_row.New_tactica = CBool(dtTemplates.Rows(n).Item(2))
            common_row.For_Tactics = CBool(Class1.NZ(dtTemplates.Rows(n).Item(3), True))
            common_row.Area_RO = CStr(Class1.NZ(dtTemplates.Rows(n).Item(4), ""))

            dtsTipUsu.AddTemplatesRow(common_row)
            common_row = Nothing

        Next


    End Sub

    Private Sub FrmTemplates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = FormBorderStyle.Fixed3D

        bdnGeneral.BackColor = Utilities.DORVANEX_APP_COLOR
        dgvTemplates.BackgroundColor = Utilities.DORVANEX_APP_COLOR
        dgvTemplates.AlternatingRowsDefaultCellStyle.BackColor = Utilities.DORVANEX_APP_COLOR

        tbCopy.Visible = True

        MostrarTodosTemplates(dtsTipUsu)
        GeneralBindingSource.DataMember = "Templates"
        GeneralBindingSource.DataSource = dtsTipUsu
        dgvTemplates.DataSource = GeneralBindingSource

        ' Column 0 is hidden but still read through Cells(0) as the template id for the dialogs
        ' and for deletes.
        dgvTemplates.Columns(0).Visible = False
        dgvTemplates.Columns(2).Visible = False

        dgvTemplates.Columns(1).ReadOnly = True
        dgvTemplates.EnableHeadersVisualStyles = False
        dgvTemplates.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvTemplates.Columns(1).HeaderText = "Description"
        dgvTemplates.AutoResizeColumns()

        assemblyGridPredefinida(dgvGeneral, dgvTemplates)

    End Sub

    Public Overrides Sub Insert()
        Dim nPos As Integer
        nPos = GeneralBindingSource.Position

        Dim frmInsert As New FrmEntTemplates
        frmInsert.Text = "Insert Template"
        ' Insert passes 0 as the position and the id, an empty name, False, True and an empty
        ' area. No grid row is read, so it works even when nothing is selected.
        frmInsert.CargarDatos(0, dgvGeneral, 0, "", False, True, "")
        frmInsert.ShowDialog()

        MostrarTodosTemplates(dtsTipUsu)
        ' Moving to 1 first makes the final assignment an actual change of position, even when the
        ' target equals the current position.
        GeneralBindingSource.Position = 1
        GeneralBindingSource.Position = 0
    End Sub
    Public Overrides Sub Copy()
        Dim nPos As Integer
        nPos = GeneralBindingSource.Position
        If nPos >= 0 Then
            Dim frmInsert As New FrmEntTemplates
            frmInsert.Text = "Copy Template"
            ' Copy passes the selected template's id and flags but an empty name, so the dialog
            ' opens with a blank name.
            frmInsert.CargarDatos(nPos, dgvGeneral, CInt(dgvTemplates.Rows(nPos).Cells(0).Value), "", _
                                CBool(dgvTemplates.Rows(nPos).Cells(2).Value), CBool(dgvTemplates.Rows(nPos).Cells(3).Value), CStr(dgvTemplates.Rows(nPos).Cells(4).Value))
            frmInsert.ShowDialog()

            MostrarTodosTemplates(dtsTipUsu)
            GeneralBindingSource.Position = 1
            GeneralBindingSource.Position = nPos
        Else
            MsgBox("Select a cell")
        End If
    End Sub
    Public Overrides Sub Modify()
        Dim nPos As Integer
        nPos = GeneralBindingSource.Position
        If nPos >= 0 Then
            Dim frmInsert As New FrmEntTemplates
            frmInsert.Text = "Modify Template"
            frmInsert.CargarDatos(nPos, dgvGeneral, CInt(dgvTemplates.Rows(nPos).Cells(0).Value), CStr(dgvTemplates.Rows(nPos).Cells(1).Value), _
                                CBool(dgvTemplates.Rows(nPos).Cells(2).Value), CBool(dgvTemplates.Rows(nPos).Cells(3).Value), CStr(dgvTemplates.Rows(nPos).Cells(4).Value))
            frmInsert.ShowDialog()

            MostrarTodosTemplates(dtsTipUsu)
            ' If nPos is now past the end of the reloaded list, the BindingSource limits the
            ' position to its row range.
            GeneralBindingSource.Position = 1
            GeneralBindingSource.Position = nPos
        Else
            MsgBox("Select a cell")
        End If
    End Sub

    Public Overrides Sub View()
        Dim nPos As Integer
        nPos = GeneralBindingSource.Position

        If nPos >= 0 Then
            Dim frmInsert As New FrmEntTemplates
            frmInsert.Text = "View Template"
            frmInsert.CargarDatos(nPos, dgvGeneral, CInt(dgvTemplates.Rows(nPos).Cells(0).Value), CStr(dgvTemplates.Rows(nPos).Cells(1).Value), _
                                CBool(dgvTemplates.Rows(nPos).Cells(2).Value), CBool(dgvTemplates.Rows(nPos).Cells(3).Value), CStr(dgvTemplates.Rows(nPos).Cells(4).Value))
            frmInsert.ShowDialog()
        Else
            MsgBox("Select a cell")

        End If
    End Sub
    Public Overrides Sub Delete()

        Dim vResp As Microsoft.VisualBasic.MsgBoxResult
        vResp = MsgBox(" youu want to delete it? ", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, " Delete ")
        If vResp = MsgBoxResult.Yes Then
            Dim nPos As Integer
            nPos = GeneralBindingSource.Position

            If nPos >= 0 Then

                ' Both statements read the id from the same grid row before the reload. The
                ' TEMPLATE_ALTER rows go first so none is left referring to the removed template.
                BD.QueryDelete("delete from TEMPLATE_ALTER where template_ID= " & CInt(dgvTemplates.Rows(nPos).Cells(0).Value))
                BD.QueryDelete("delete from TEMPLATES where template_ID= " & CInt(dgvTemplates.Rows(nPos).Cells(0).Value))
                MostrarTodosTemplates(dtsTipUsu)

                If nPos >= 0 Then
                    ' nPos is already known to be at least 0 here, so this branch always runs.
                    ' After deleting the row at position 3, the selection moves to position 2.
                    GeneralBindingSource.Position = nPos - 1
                Else
                    GeneralBindingSource.Position = 0

                End If
            Else
                MsgBox("Select a cell")
            End If
        End If
    End Sub

    Private Sub dgvTiposProveedores_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles dgvTemplates.MouseDoubleClick
        ' A double-click edits whatever row the binding source currently points to.
        Modify()

    End Sub
End Class
