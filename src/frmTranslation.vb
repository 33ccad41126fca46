' A translation editor: a language picker and a checkbox decide which language column and which
' tables load into up to four grids, and the save button writes back only the rows the user
' edited. load1 queries each grid with the chosen column and a hidden "changed" column fixed at 0.
' Each grid's CellBeginEdit sets that cell to 1. Button1_Click updates marked rows that have an
' ID, inserts marked rows without one using the shared id counter, and resets the marks to 0. Lang
' carries the column chosen at load time into the save, so edits are written to the column that
' was last shown.
Imports MySql.Data.MySqlClient

Public Class frmTranslation
    ''' <summary>
    ''' Database column name for the language being edited. It is spliced unquoted into every
    ''' SELECT, UPDATE and INSERT, so it must name a column in each table used.
    ''' </summary>
    Dim Lang As String = "English"

    ''' <summary>
    ''' Reloads all grids, so any edits not yet saved are discarded.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        load1()
    End Sub

    ''' <summary>
    ''' Maps the picker's text to the column name (Lang) and the grid header caption (CB1type), then
    ''' rebinds every grid. If the text matches none of the five options, Lang keeps its previous
    ''' value while the caption falls back to "English".
    ''' </summary>
    Sub load1()
        Dim CB1type As String = "English"

        If ComboBox1.Text = "English" Then
            Lang = "English"
            CB1type = "English"
        End If
        If ComboBox1.Text = "Español" Then
            Lang = "Spanish"
            CB1type = "Español"
        End If
        If ComboBox1.Text = "Português" Then
            Lang = "Portuguese"
            CB1type = "Português"
        End If
        If ComboBox1.Text = "日本" Then
            Lang = "Japanese"
            CB1type = "日本"
        End If
        If ComboBox1.Text = "Française" Then
            Lang = "French"
            CB1type = "Française"
        End If

        ' When checked, the grid shows help texts from the model's help table: HELP_JP when Model
        ' is "JPCST", HELP_LA otherwise. When unchecked, it shows TRANSLATIONS rows whose TEXTO
        ' does not start with HELP_.
        If CheckBox1.Checked Then
            If Model = "JPCST" Then
                DataGridView1.DataSource = BD.QueryView("Select ID, TEXTO as `Base Code`," & Lang & " as `" & CB1type & "`,0 as changed  from DORVANEX_GENERIC_TBLS.HELP_JP  order by TEXTO;")
            Else
                DataGridView1.DataSource = BD.QueryView("Select ID, TEXTO as `Base Code`," & Lang & " as `" & CB1type & "`,0 as changed  from DORVANEX_GENERIC_TBLS.HELP_LA  order by TEXTO;")
            End If
        Else
            DataGridView1.DataSource = BD.QueryView("select ID, TEXTO as `Base Code`," & Lang & " as `" & CB1type & "`,0 as changed from TRANSLATIONS where TEXTO not like 'HELP_%' order by TEXTO")
        End If


        ' Column 0 holds the ID. The save reads cells by position (0 for ID, 1 for base text, 2
        ' for translation), so the column order of these queries must stay the same.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns("changed").Visible = False

        ' The key columns are made read-only because the save uses them in its WHERE clause. An
        ' edited key would send the update to a different row, or to no row at all.
        If Not app_for_JPsurvey Then

            'labels
            DataGridViewLabels.DataSource = BD.QueryView("select NAMEID as `Base Code`," & Lang & " as `" & CB1type & "`,0 as changed from OUTL_LABEL order by NAMEID")
            DataGridViewLabels.Columns(0).ReadOnly = True
            DataGridViewLabels.Columns("changed").Visible = False


            'lk
            DataGridViewLK.DataSource = BD.QueryView("select LK_GRP_NAME as `LK`, CODE_NAME as `Code Name`," & Lang & " as `" & CB1type & "`,0 as changed from LK order by LK_GRP_NAME,CODE_NAME")
            DataGridViewLK.Columns(0).ReadOnly = True
            DataGridViewLK.Columns(1).ReadOnly = True
            DataGridViewLK.Columns("changed").Visible = False

            'error
            dgvLogicErrors.DataSource = BD.QueryView("select ErrorMessage as `Base Code`," & Lang & " as `" & CB1type & "`,0 as changed from " & Honduras_Var.IIf(Model = "JPCST", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA") & " order by ErrorMessage")
            dgvLogicErrors.Columns(0).ReadOnly = True
            dgvLogicErrors.Columns("changed").Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Seeded once, when the form is created, from the highest TRANSLATIONS ID, with 0 for an empty
    ''' table. Each inserted row takes the next number. If max(ID) is 120, the first two new rows
    ''' get 121 and 122. Help table inserts draw on this same counter, raised first above the help
    ''' table's own highest ID.
    ''' </summary>
    Dim id As Integer = NZ(BD.QueryView("select max(ID) from TRANSLATIONS").Rows(0)(0), 0)

    ''' <summary>
    ''' Returns "" for Nothing or DBNull, so an empty cell is saved as an empty string rather than
    ''' NULL. Other values are escaped with MySqlHelper.EscapeString so they can sit inside
    ''' single-quoted SQL literals.
    ''' </summary>
    Private Function Esc(v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return MySqlHelper.EscapeString(CStr(v))
    End Function

    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        ' Indexes at or past the bound list's count belong to the grid's placeholder new row.
        If e.RowIndex >= DataGridView1.BindingContext(DataGridView1.DataSource).Count Then
            ' Mono: a later entry into the new row adds no table row (only the first does): add it, then edit it instead.
            DataGridView1.BindingContext(DataGridView1.DataSource).AddNew()
            ' If BeginEdit starts editing on the newly added row, it returns True, and that value
            ' cancels the edit this event was raised for.
            e.Cancel = DataGridView1.BeginEdit(True)
            Return
        End If
        ' Sets the mark as the string "1". The save compares it with the number 1, and VB's loose
        ' comparison treats these as equal. Rows that are added but never edited keep DBNull here,
        ' which the save skips.
        DataGridView1.Rows(e.RowIndex).Cells("changed").Value = "1"
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Mono commits a new row only when the next is added: a click into the new row after Enter would cancel it, and below listed rows the next cell would go to a further row. Commit each cell's edit.
        DataGridView1.BindingContext(DataGridView1.DataSource).EndCurrentEdit()
    End Sub

    ''' <summary>
    ''' The other three grids use the same marker. Their save loops only issue updates, so rows
    ''' typed into their placeholder row are not stored.
    ''' </summary>
    Private Sub DataGridViewLabels_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridViewLabels.CellBeginEdit
        DataGridViewLabels.Rows(e.RowIndex).Cells("changed").Value = "1"
    End Sub
    Private Sub dgvLogicErrors_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvLogicErrors.CellBeginEdit
        dgvLogicErrors.Rows(e.RowIndex).Cells("changed").Value = "1"
    End Sub

    Private Sub DataGridViewLK_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridViewLK.CellBeginEdit
        DataGridViewLK.Rows(e.RowIndex).Cells("changed").Value = "1"
    End Sub


    ''' <summary>
    ''' Saves every marked row in all grids, using the Lang and checkbox state current at the time
    ''' of the click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim [iN] As String
        If CheckBox1.Checked Then
            If Model = "JPCST" Then
                ' RowCount - 2 leaves out the last grid row, the placeholder new row.
                For i = 0 To DataGridView1.RowCount - 2
                    If IsDBNull(DataGridView1.Rows(i).Cells("changed").Value) Then Continue For ' an empty row Mono adds when the new row is typed in (never marked)
                    ' A positive ID means the row exists, so it is updated. An ID of 0 or empty
                    ' means the row was typed in, so the next If inserts it. Because the update
                    ' resets the mark to 0, the insert branch cannot also fire for the same row.
                    If DataGridView1.Rows(i).Cells("changed").Value = 1 And NZ(DataGridView1.Rows(i).Cells(0).Value, 0) > 0 Then
                        BD.QueryUpdate("update  DORVANEX_GENERIC_TBLS.HELP_JP set TEXTO='" & Esc(DataGridView1.Rows(i).Cells(1).Value) & "'," & Lang & "='" & Esc(DataGridView1.Rows(i).Cells(2).Value) & "' where ID=" & DataGridView1.Rows(i).Cells(0).Value)
                        DataGridView1.Rows(i).Cells("changed").Value = 0
                    End If
                    If DataGridView1.Rows(i).Cells("changed").Value = 1 And NZ(DataGridView1.Rows(i).Cells(0).Value, 0) = 0 Then
                        ' The counter is raised above both its own value and the help table's
                        ' highest ID. With id at 120 and HELP_JP max 300, the new row gets 301.
                        ' The next new row gets max(301, 301) + 1 = 302.
                        id = Math.Max(id, CInt(NZ(BD.QueryView("select max(ID) from DORVANEX_GENERIC_TBLS.HELP_JP").Rows(0)(0), 0))) + 1
                        ' Writing the new ID back into the grid means a later save of the same row
                        ' updates it instead of inserting it again.
                        DataGridView1.Rows(i).Cells(0).Value = id
                        BD.QueryInsert("insert into  DORVANEX_GENERIC_TBLS.HELP_JP(ID,TEXTO," & Lang & ") values(" & CStr(id) & ",'" & Esc(DataGridView1.Rows(i).Cells(1).Value) & "','" & Esc(DataGridView1.Rows(i).Cells(2).Value) & "')")
                        DataGridView1.Rows(i).Cells("changed").Value = 0
                    End If
                Next
            Else
                For i = 0 To DataGridView1.RowCount - 2
                    If IsDBNull(DataGridView1.Rows(i).Cells("changed").Value) Then Continue For ' an empty row Mono adds when the new row is typed in (never marked)
                    If DataGridView1.Rows(i).Cells("changed").Value = 1 And NZ(DataGridView1.Rows(i).Cells(0).Value, 0) > 0 Then

                        BD.QueryUpdate("update DORVANEX_GENERIC_TBLS.HELP_LA set TEXTO='" & Esc(DataGridView1.Rows(i).Cells(1).Value) & "'," & Lang & "='" & Esc(DataGridView1.Rows(i).Cells(2).Value) & "' where ID=" & DataGridView1.Rows(i).Cells(0).Value)
                        DataGridView1.Rows(i).Cells("changed").Value = 0
                    End If
                    If DataGridView1.Rows(i).Cells("changed").Value = 1 And NZ(DataGridView1.Rows(i).Cells(0).Value, 0) = 0 Then
                        id = Math.Max(id, CInt(NZ(BD.QueryView("select max(ID) from DORVANEX_GENERIC_TBLS.HELP_LA").Rows(0)(0), 0))) + 1
                        DataGridView1.Rows(i).Cells(0).Value = id
                        BD.QueryInsert("insert into DORVANEX_GENERIC_TBLS.HELP_LA(ID,TEXTO," & Lang & ") values(" & CStr(id) & ",'" & Esc(DataGridView1.Rows(i).Cells(1).Value) & "','" & Esc(DataGridView1.Rows(i).Cells(2).Value) & "')")
                        DataGridView1.Rows(i).Cells("changed").Value = 0
                    End If
                Next
            End If

            ' After saving, tbHelp is reloaded from the same help table. It uses Language rather
            ' than Lang, keeping only rows with a non-empty value in that column, with TEXTO
            ' upper-cased as TEXT.
            If Model = "JPCST" Then
                tbHelp = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from DORVANEX_GENERIC_TBLS.HELP_JP  where " & Language & " is not null  and " & Language & " not like '';")
            Else
                tbHelp = BD.QueryView("Select " & Language & ", upper(TEXTO) as `TEXT` from DORVANEX_GENERIC_TBLS.HELP_LA  where " & Language & " is not null  and " & Language & " not like '';")
            End If
        Else

            For i = 0 To DataGridView1.RowCount - 2
                If IsDBNull(DataGridView1.Rows(i).Cells("changed").Value) Then Continue For ' an empty row Mono adds when the new row is typed in (never marked)
                If DataGridView1.Rows(i).Cells("changed").Value = 1 And NZ(DataGridView1.Rows(i).Cells(0).Value, 0) > 0 Then

                    BD.QueryUpdate("update TRANSLATIONS set TEXTO='" & Esc(DataGridView1.Rows(i).Cells(1).Value) & "'," & Lang & "='" & Esc(DataGridView1.Rows(i).Cells(2).Value) & "' where ID=" & DataGridView1.Rows(i).Cells(0).Value)
                    DataGridView1.Rows(i).Cells("changed").Value = 0
                End If
                If DataGridView1.Rows(i).Cells("changed").Value = 1 And NZ(DataGridView1.Rows(i).Cells(0).Value, 0) = 0 Then
                    ' The counter is not checked against the database again. The next ID follows
                    ' the value seeded at form creation, raised by any earlier help inserts.
                    id += 1
                    DataGridView1.Rows(i).Cells(0).Value = id
                    BD.QueryInsert("insert into TRANSLATIONS(ID,TEXTO," & Lang & ") values(" & CStr(id) & ",'" & Esc(DataGridView1.Rows(i).Cells(1).Value) & "','" & Esc(DataGridView1.Rows(i).Cells(2).Value) & "')")
                    DataGridView1.Rows(i).Cells("changed").Value = 0
                End If
            Next
        End If

        ' Labels are keyed by NAMEID, and only the language column is written. This loop runs to
        ' RowCount - 1, but the placeholder row is only written if its mark equals 1.
        For k = 0 To DataGridViewLabels.RowCount - 1
            If DataGridViewLabels.Rows(k).Cells("changed").Value = 1 Then
                BD.QueryUpdate("update OUTL_LABEL set " & Lang & "='" & Esc(DataGridViewLabels.Rows(k).Cells(1).Value) & "' where NAMEID='" & Esc(DataGridViewLabels.Rows(k).Cells(0).Value) & "'")
                DataGridViewLabels.Rows(k).Cells("changed").Value = 0
            End If
        Next

        'lk
        For k = 0 To DataGridViewLK.RowCount - 1
            If DataGridViewLK.Rows(k).Cells("changed").Value = 1 Then
                ' LK rows are identified by the pair of group name and code name. Neither is
                ' changed here.
                BD.QueryUpdate("update LK set " & Lang & "='" & Esc(DataGridViewLK.Rows(k).Cells(2).Value) & "' where LK_GRP_NAME='" & Esc(DataGridViewLK.Rows(k).Cells(0).Value) & "' and CODE_NAME='" & Esc(DataGridViewLK.Rows(k).Cells(1).Value) & "'")
                DataGridViewLK.Rows(k).Cells("changed").Value = 0
            End If
        Next

        ' Picks the same logic-error table that load1 read from, so the edits go back to where
        ' they were loaded.
        [iN] = Honduras_Var.IIf(Model = "JPCST", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP", "DORVANEX_GENERIC_TBLS.LOGIC_ERROR_LA")


        For k = 0 To dgvLogicErrors.RowCount - 1
            If dgvLogicErrors.Rows(k).Cells("changed").Value = 1 Then
                BD.QueryUpdate("update " & [iN] & " set " & Lang & " ='" & Esc(dgvLogicErrors.Rows(k).Cells(1).Value) & "' where ErrorMessage = '" & Esc(dgvLogicErrors.Rows(k).Cells(0).Value) & "'")
                dgvLogicErrors.Rows(k).Cells("changed").Value = 0
            End If
        Next

        MsgBox("saved")


    End Sub

    ''' <summary>
    ''' Applies the form skin, then sets the picker from the saved language setting. Unknown setting
    ''' values leave the picker unchanged.
    ''' </summary>
    Private Sub frmTranslation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_SKIN.DORVANEX_background(Me, "")


        If My.Settings.Setting_Language = "English" Then ComboBox1.Text = "English"
        If My.Settings.Setting_Language = "Spanish" Then ComboBox1.Text = "Español"
        If My.Settings.Setting_Language = "Portuguese" Then ComboBox1.Text = "Português"
        If My.Settings.Setting_Language = "Japanese" Then ComboBox1.Text = "日本"
        If My.Settings.Setting_Language = "French" Then ComboBox1.Text = "Française"

        ' Translates the captions of labels, buttons and checkboxes placed directly on the form or
        ' directly inside a group box. Controls nested deeper, or in other kinds of containers,
        ' keep their text.
        For Each c In Me.Controls
            If TypeName(c) = "GroupBox" Then
                For Each c1 As Control In c.Controls
                    If TypeName(c1) = "Label" Or TypeName(c1) = "Button" Or TypeName(c1) = "CheckBox" Then
                        Try
                            ' If a translation lookup throws, the error is swallowed and the
                            ' caption stays as it was.
                            c1.Text = Translated_Str(c1.Text)
                        Catch ex As Exception
                        End Try
                    End If
                Next
            Else

                If TypeName(c) = "Label" Or TypeName(c) = "Button" Or TypeName(c) = "CheckBox" Then
                    Try
                        c.Text = Translated_Str(c.Text)
                    Catch ex As Exception
                    End Try
                End If
            End If
        Next
        ' The window title is translated outside the Try, so an exception here is not caught.
        Me.Text = Translated_Str(Me.Text)
    End Sub

    ''' <summary>
    ''' Switches between help texts and general translations by reloading all grids, which discards
    ''' any marks that have not been saved.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        load1()
    End Sub

End Class
