' Opened from FrmExecSummary's bar colours button: lists BRAND_COLORS (brand and
' colour as #RRGGBB); a click on a colour cell picks a new one, Save writes the changes back.
Public Class frm_SET_COLORS
    ''' <summary>
    ''' Bound to the grid, so cell edits land in these rows, and Save picks changed rows by their
    ''' RowState.
    ''' </summary>
    Private _tb As DataTable

    Private Sub frm_SET_COLORS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            _tb = QueryParams("Select ID, BR_NAME, COLOR From BRAND_COLORS Order by BR_NAME")
            dgvColors.DataSource = _tb
            ' Hidden but kept, because Save addresses each update by ID.
            dgvColors.Columns("ID").Visible = False
            dgvColors.Columns("BR_NAME").ReadOnly = True
            PaintColors()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub PaintColors()
        For Each r As DataGridViewRow In dgvColors.Rows
            Try
                ' Text that FromHtml cannot read throws and is skipped, so that cell keeps its
                ' previous colour.
                r.Cells("COLOR").Style.BackColor = ColorTranslator.FromHtml(CStr(Class1.NZ(r.Cells("COLOR").Value, "")))
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub dgvColors_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvColors.CellClick
        If e.RowIndex < 0 OrElse dgvColors.Columns(e.ColumnIndex).Name <> "COLOR" Then Exit Sub
        Using dlg As New ColorDialog With {.FullOpen = True}
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                ' Written as #RRGGBB, for example R=255, G=128, B=0 gives "#FF8000".
                dgvColors.Rows(e.RowIndex).Cells("COLOR").Value = "#" & dlg.Color.R.ToString("X2") & dlg.Color.G.ToString("X2") & dlg.Color.B.ToString("X2")
                PaintColors()
            End If
        End Using
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' Commits an edit still open in a cell so its row counts as Modified.
            dgvColors.EndEdit()
            For Each r As DataRow In _tb.Rows
                ' Each changed row is updated on its own. If one update fails, the earlier ones
                ' stay written and the form stays open.
                If r.RowState = DataRowState.Modified Then ExecParams("Update BRAND_COLORS Set COLOR = @p0 Where ID = @p1", r("COLOR"), r("ID"))
            Next
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
