' A settings form for picking which fields are available and in what order they are sorted,
' working on one of two tables chosen by `Ini_`. Picking a language in the combo box runs the
' query that fills the grid, and the grid is filled nowhere else. Starting to edit a cell sets a
' hidden "changed" flag on that row. The save button writes back only the flagged rows and then
' clears their flags. `Ini_` must run before the form loads, because Load and every later handler
' read `TradeArea`.
Imports MySql.Data.MySqlClient

Public Class frmTASummaryFields
    ''' <summary>
    ''' Language name as stored in settings; in trade-area mode it is also used as the name of the
    ''' label column in OUTL_LABEL.
    ''' </summary>
    Dim Lang As String = "English"
    Dim TradeArea As Boolean = False
    ''' <summary>
    ''' Set each time the grid is reloaded and read by the save handler to name the table being
    ''' updated.
    ''' </summary>
    Dim mytable As String = ""

    ''' <summary>
    ''' Only the value 1 switches on trade-area mode; any other value leaves the default,
    ''' QUERY_FIELDS mode.
    ''' </summary>
    Public Sub Ini_(ByVal From_TA As Integer)
        If From_TA = 1 Then TradeArea = True
    End Sub
    Private Sub frmTASummaryFields_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The language picker is hidden in QUERY_FIELDS mode, since that table has no per-language
        ' columns.
        If TradeArea = False Then
            ComboBox1.Visible = False
        End If


        DORVANEX_SKIN.DORVANEX_background(Me, Utilities.Logos_Dir + "DORVANEX1.bmp")

        ' These display labels are the same strings the selection handler maps back, so the saved
        ' setting and the picker round-trip.
        If My.Settings.Setting_Language = "English" Then
            ComboBox1.Text = "English"
        End If
        If My.Settings.Setting_Language = "Spanish" Then
            ComboBox1.Text = "Español"
        End If
        If My.Settings.Setting_Language = "Portuguese" Then
            ComboBox1.Text = "Português"
        End If
        If My.Settings.Setting_Language = "Japanese" Then
            ComboBox1.Text = "日本"
        End If
        If My.Settings.Setting_Language = "French" Then
            ComboBox1.Text = "Française"
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim Lang_Label As String = "English"
        If ComboBox1.Text = "English" Then Lang = "English" : Lang_Label = "English"
        If ComboBox1.Text = "Español" Then Lang = "Spanish" : Lang_Label = "Español"
        If ComboBox1.Text = "Português" Then Lang = "Portuguese" : Lang_Label = "Português"
        If ComboBox1.Text = "日本" Then Lang = "Japanese" : Lang_Label = "日本"
        If ComboBox1.Text = "Française" Then Lang = "French" : Lang_Label = "Française"

        DataGridViewLabels.Columns.Clear()
        Dim Qs = ""
        If TradeArea Then
            ' Columns come back in this order: key, label in the chosen language, availability,
            ' sort order, and a constant 0 that becomes the per-row "changed" flag.
            Qs = "Select NAMEID as `Base Code`," & Lang & " as `" & Lang_Label & "`, TA_AVAILABLE as Available ,TA_SORT_ORDER as 'SORT_ORDER', 0 as changed from OUTL_LABEL order by TA_AVAILABLE desc,TA_SORT_ORDER,  NAMEID"
            mytable = "OUTL_LABEL"
        Else
            ' VAR_Name is selected twice: hidden column 0 keeps the original name for the WHERE
            ' clause, and column 1 ("Variable") is the editable copy.
            Qs = "Select VAR_Name, VAR_Name as Variable , AVAILABLE, SORT_ORDER, 0 as changed From QUERY_FIELDS order by AVAILABLE desc, SORT_ORDER, VAR_Name"
            mytable = "QUERY_FIELDS"
        End If
        Dim DT = BD.QueryView(Qs)

        DataGridViewLabels.DataSource = DT
        DataGridViewLabels.Columns(0).ReadOnly = True
        DataGridViewLabels.Columns("changed").Visible = False
        DataGridViewLabels.Columns("AVAILABLE").Visible = False

        ' Extra checkbox column that stores 1 or 0, so its value can be written straight into the
        ' numeric AVAILABLE field on save.
        Dim newCheckbox As New DataGridViewCheckBoxColumn()

        With newCheckbox
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .ThreeState = False
            .TrueValue = 1
            .FalseValue = 0
            .DataPropertyName = "Select"
            .HeaderText = "AVAILABLE"
            .Name = "Select"
            .ReadOnly = False
        End With
        DataGridViewLabels.Columns.Add(newCheckbox)
        DataGridViewLabels.Columns("Select").Width = 20
        DataGridViewLabels.Visible = True

        DataGridViewLabels.EnableHeadersVisualStyles = False
        DataGridViewLabels.ColumnHeadersDefaultCellStyle.BackColor = Utilities.DORVANEX_APP_COLOR

        DataGridViewLabels.RowHeadersDefaultCellStyle.BackColor = Utilities.DORVANEX_APP_COLOR
        DataGridViewLabels.Columns(0).Visible = False

        ' Seeds each checkbox from the hidden AVAILABLE value; a row loaded with 1 shows as
        ' ticked.
        For ROW = 0 To DataGridViewLabels.Rows.Count - 1
            DataGridViewLabels.Rows(ROW).Cells("select").Value = DataGridViewLabels.Rows(ROW).Cells("AVAILABLE").Value
        Next

        'Translation of the column headers and number formats
        With DataGridViewLabels
            For dgvC As Integer = 0 To .ColumnCount - 1
                .Columns(dgvC).HeaderText = Utilities.Translated_Str(.Columns(dgvC).Name)
            Next
            For dgvC As Integer = 0 To .ColumnCount - 1
                If Not .Columns(dgvC).ValueType Is Nothing Then
                    ' A column whose type name contains "Int" (e.g. Int32) gets group separators,
                    ' so 1234567 shows as 1,234,567; Double or Decimal gets up to two decimals, so
                    ' 1234.5 shows as 1,234.5.
                    If .Columns(dgvC).ValueType.Name.ToString.Contains("AREA") Then
                        .Columns(dgvC).DefaultCellStyle.Format = "0.##"
                    ElseIf .Columns(dgvC).ValueType.Name.ToString.Contains("Int") Then
                        .Columns(dgvC).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns(dgvC).ValueType.Name = "Double" Or .Columns(dgvC).ValueType.Name = "Decimal" Then
                        .Columns(dgvC).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next
        End With

    End Sub

    Private Sub DataGridViewLabels_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridViewLabels.CellBeginEdit
        ' Any edit that starts marks the row, even if the value ends up unchanged, so that row is
        ' rewritten on save.
        DataGridViewLabels.Rows(e.RowIndex).Cells("changed").Value = "1"
    End Sub

    Private Function SqlText(ByVal value As Object) As String
        ' Converts the cell value to text and escapes quotes, because callers place it inside
        ' double-quoted SQL literals.
        Return MySqlHelper.EscapeString(Convert.ToString(value))
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Cursor = Cursors.WaitCursor
        For Row = 0 To DataGridViewLabels.RowCount - 1
            ' Only rows flagged by CellBeginEdit are written.
            If DataGridViewLabels.Rows(Row).Cells("changed").Value = 1 Then
                If TradeArea Then
                    ' `If(value, 0)` writes 0 when the checkbox cell holds Nothing.
                    BD.QueryUpdate("update " & mytable & " set " & Lang & "=""" & SqlText(DataGridViewLabels.Rows(Row).Cells(1).Value) & """,TA_AVAILABLE= " & If(DataGridViewLabels.Rows(Row).Cells("select").Value, 0) & ",TA_SORT_ORDER=""" & SqlText(DataGridViewLabels.Rows(Row).Cells("SORT_ORDER").Value) & """  where NAMEID=""" & SqlText(DataGridViewLabels.Rows(Row).Cells(0).Value) & """")
                    DataGridViewLabels.Rows(Row).Cells("changed").Value = 0
                Else
                    BD.QueryUpdate("update " & mytable & " set VAR_Name=""" & SqlText(DataGridViewLabels.Rows(Row).Cells(1).Value) & """,AVAILABLE= " & If(DataGridViewLabels.Rows(Row).Cells("select").Value Is Nothing, 0, DataGridViewLabels.Rows(Row).Cells("select").Value) & ",SORT_ORDER=""" & SqlText(DataGridViewLabels.Rows(Row).Cells("SORT_ORDER").Value) & """  where VAR_Name=""" & SqlText(DataGridViewLabels.Rows(Row).Cells(0).Value) & """")
                    ' After a rename, copies the new name into the hidden key, so a later save
                    ' matches it. For example, renaming AGE to AGE_YRS updates the row WHERE
                    ' VAR_Name="AGE", and column 0 then holds AGE_YRS.
                    DataGridViewLabels.Rows(Row).Cells(0).Value = DataGridViewLabels.Rows(Row).Cells(1).Value
                    DataGridViewLabels.Rows(Row).Cells("changed").Value = 0
                End If
            End If

        Next
        ' The message box theme follows the app colour setting: 1 gives Blue, 2 gives Silver, and
        ' any other value gives Black.
        Syncfusion.Windows.Forms.MessageBoxAdv.Office2007Theme = If(My.Settings.DORVANEX_APP_COLOR = 1, Syncfusion.Windows.Forms.Office2007Theme.Blue, If(My.Settings.DORVANEX_APP_COLOR = 2, Syncfusion.Windows.Forms.Office2007Theme.Silver, Syncfusion.Windows.Forms.Office2007Theme.Black))
        Syncfusion.Windows.Forms.MessageBoxAdv.Show(Me, "Have been saved.?", "Trade Area Fields ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Cursor = Cursors.Default
    End Sub
End Class
