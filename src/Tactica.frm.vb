' Drives a store-comparison grid form whose layout depends on which of three radio buttons is
' checked: volumes/variances, shares or NEB. Every column-header click runs one handler. If the
' clicked column is "Select", it first flips every row's Select flag, judged by row 0, and colours
' the selected stores. It then always restyles the grid for the checked view: number formats,
' red/blue/black fore colours from comparisons, header colours, tooltips and background bands
' where the first column changes. flagAnimation is cleared while the Select sweep runs and set
' back afterwards, even when an exception is caught. The radio buttons switch the visibility of
' the two checkboxes, and closing the form calls StopBlink.
Partial Public Class frmViewTactic
    Inherits System.Windows.Forms.Form

    Friend WithEvents chbAllNEB As Windows.Forms.CheckBox
    Friend WithEvents DataGridView1 As Windows.Forms.DataGridView
    Friend WithEvents butSave As Windows.Forms.Button
    Friend WithEvents butDrawSelectedZone As Windows.Forms.Button
    Friend WithEvents chbSelect As Windows.Forms.CheckBox
    Friend WithEvents rbNEB As Windows.Forms.RadioButton
    Friend WithEvents rbShares As Windows.Forms.RadioButton
    Friend WithEvents rbVols_Vars As Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip

    Private Sub butDrawSelectedZone_Click(sender As Object, e As EventArgs) Handles butDrawSelectedZone.Click
        Try
            MsgBox("not yet")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every close of the form, whatever closed it.
    ''' </summary>
    Private Sub Tactica_frm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        StopBlink()
    End Sub
    Private Sub butSave_Click(sender As Object, e As EventArgs) Handles butSave.Click
        Try

            MsgBox("not yet")
            butSave.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Hiding butDrawSelectedZone also hides butSave, but showing it again does not bring butSave
    ''' back.
    ''' </summary>
    Private Sub butDrawSelectedZone_VisibleChanged(sender As Object, e As EventArgs) Handles butDrawSelectedZone.VisibleChanged
        If butDrawSelectedZone.Visible = False Then
            butSave.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Handles a click on any column header. The Select toggle runs only for the "Select" column,
    ''' but the restyling below runs for every header click. Each exception is caught and shown in a
    ''' message box.
    ''' </summary>
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick

        Try
            If DataGridView1.Columns(e.ColumnIndex).Name = "Select" Then
                ' Cleared for the whole sweep below and set back once the flags are toggled; the
                ' Catch block also sets it back so a failure cannot leave it False.
                flagAnimation = False
                Dim i As Integer
                ' Moves the current cell down the Select column through rows 0 to RowCount - 2, so
                ' the last row is never visited. The current cell is then parked on the Store
                ' column.
                For i = 0 To DataGridView1.RowCount - 2
                    DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells("Select")
                Next
                ' For a header click the row index is -1, so the Store cell of row 0 becomes
                ' current. Row 0 must therefore exist; with no rows this throws and the Catch
                ' reports it.
                If e.RowIndex = -1 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Store")
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(e.RowIndex).Cells("Store")
                End If
                ' Row 0 decides the toggle for all rows. If its Select value is True or 1, every
                ' row is cleared to 0. Otherwise, including when it is empty or 0, every row is
                ' set to 1 and coloured. For example, rows of 0, 1, 0 all become 1, because row 0
                ' was 0. These loops reach the last row as well.
                If DataGridView1.Rows(0).Cells("Select").Value = True Or DataGridView1.Rows(0).Cells("Select").Value = 1 Then
                    For i = 0 To DataGridView1.RowCount - 1
                        DataGridView1.Rows(i).Cells("Select").Value = 0
                    Next
                Else
                    For i = 0 To DataGridView1.RowCount - 1
                        DataGridView1.Rows(i).Cells("Select").Value = 1
                        ' Scans the whole grid for each row, so the work grows with the square of
                        ' the row count. All rows that share a store get the selection colour
                        ' together.
                        Call set_color_gdo_row(DataGridView1.Rows(i).Cells("STORE").Value, True)


                    Next
                End If
                flagAnimation = True

            End If
            ' Volume/variance view. Banding: row 0 gets default_color. Each later row keeps
            ' default_color when its first-column value equals the previous row's, otherwise it
            ' gets Change_Color(). For example, first-column values A, A, B give default, default,
            ' then the Change_Color result.
            If rbVols_Vars.Checked = True Then
                With DataGridView1
                    Dim i As Integer
                    For i = 0 To DataGridView1.Rows.Count - 1
                        If i = 0 Then
                            .Rows(i).DefaultCellStyle.BackColor = default_color
                            Continue For

                        ElseIf DataGridView1(0, i).Value = DataGridView1(0, i - 1).Value Then
                            .Rows(i).DefaultCellStyle.BackColor = default_color
                        Else
                            .Rows(i).DefaultCellStyle.BackColor = Change_Color()
                        End If

                    Next


                    ' Columns 8 to 11 are compared cell by cell with the column just to their left
                    ' in the same row. Lower is red, higher is blue, equal is black. The tooltip
                    ' shows the difference. For example, column 9 = 120 and column 8 = 150 gives
                    ' red and "High Prices-> : -30".
                    For k = 8 To 11
                        .Columns(k).Width = 60
                        For j = 0 To .RowCount - 1
                            If Class1.NZ(.Item(k, j).Value, 0) < Class1.NZ(.Item(k - 1, j).Value, 0) Then
                                .Item(k, j).Style.ForeColor = Color.Red
                                Select Case k
                                    Case 7
                                        ToolTip1.ForeColor = Color.Red
                                        ' ToolTip1.ForeColor is one setting for the whole
                                        ' component, so each assignment replaces the previous one
                                        ' and only the value from the last unequal cell remains.
                                        DataGridView1(k, j).ToolTipText = ("Fac below Avg-> : " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                    Case 8
                                        ToolTip1.ForeColor = Color.Red
                                        DataGridView1(k, j).ToolTipText = ("Brand below Avg-> : " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                    Case 9
                                        ToolTip1.ForeColor = Color.Red
                                        DataGridView1(k, j).ToolTipText = ("High Prices-> : " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))

                                    Case 10
                                        DataGridView1(k, j).ToolTipText = ("(Merch & Area S.) Neg Contribution-> : " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                        ToolTip1.ForeColor = Color.Red
                                    Case 11
                                        DataGridView1(k, j).ToolTipText = ("Bad operations Avg-> : " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                        ToolTip1.ForeColor = Color.Red
                                    Case Else
                                        DataGridView1(k, j).ToolTipText = ("")
                                        ToolTip1.ForeColor = Color.WhiteSmoke
                                End Select
                            ElseIf Class1.NZ(.Item(k, j).Value, 0) > Class1.NZ(.Item(k - 1, j).Value, 0) Then
                                .Item(k, j).Style.ForeColor = Color.Blue
                                Select Case k
                                    Case 7
                                        DataGridView1(k, j).ToolTipText = ("Fac above Avg-> +: " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                        ToolTip1.ForeColor = Color.Blue
                                    Case 8
                                        DataGridView1(k, j).ToolTipText = ("Brand above Avg-> +: " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                        ToolTip1.ForeColor = Color.Blue
                                    Case 9
                                        DataGridView1(k, j).ToolTipText = ("Low Prices-> +: " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                        ToolTip1.ForeColor = Color.Blue
                                    Case 10
                                        DataGridView1(k, j).ToolTipText = ("(Merch & Area S.) Neg Contribution-> +: " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                        ToolTip1.ForeColor = Color.Blue

                                    Case 11
                                        DataGridView1(k, j).ToolTipText = ("Good operations-> +: " & Class1.NZ(.Item(k, j).Value, 0) - Class1.NZ(.Item(k - 1, j).Value, 0))
                                        ToolTip1.ForeColor = Color.Blue
                                    Case Else
                                        DataGridView1(k, j).ToolTipText = ("")
                                        ToolTip1.ForeColor = Color.WhiteSmoke
                                End Select

                            Else
                                .Item(k, j).Style.ForeColor = Color.Black
                            End If
                        Next
                    Next
                    ' Column 12 is judged on its own sign: any negative value is red, zero or
                    ' positive is black.
                    For k = 12 To 12

                        For j = 0 To .RowCount - 1
                            If Class1.NZ(.Item(k, j).Value, 0) < 0 Then
                                .Item(k, j).Style.ForeColor = Color.Red
                            Else
                                .Item(k, j).Style.ForeColor = Color.Black
                            End If
                        Next

                    Next
                    ' Header BackColor settings only show once visual styles are off for the
                    ' headers, so this must come before the colours below matter.
                    .EnableHeadersVisualStyles = False
                    ' Addresses columns by fixed position from 7 to 23, so the grid needs at least
                    ' 24 columns in this order. A shorter grid throws here and the Catch reports
                    ' it, leaving the rest unstyled.
                    .Columns(7).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(7).DefaultCellStyle.Format = "#,###"
                    .Columns(8).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(8).DefaultCellStyle.Format = "#,###"
                    .Columns(9).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(9).DefaultCellStyle.Format = "#,###"
                    .Columns(10).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(10).DefaultCellStyle.Format = "#,###"
                    .Columns(10).ToolTipText = "PRICE Volume"
                    .Columns(11).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(11).DefaultCellStyle.Format = "#,###"
                    .Columns(11).ToolTipText = "Oper Volume"
                    .Columns(12).HeaderCell.Style.BackColor = Color.Black
                    .Columns(12).HeaderCell.Style.ForeColor = Color.White
                    .Columns(12).DefaultCellStyle.Format = "#,###"
                    .Columns(12).ToolTipText = "Actual Volume"
                    .Columns(13).DefaultCellStyle.Format = "#,###"
                    .Columns(15).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(15).ToolTipText = "Demand or Residential Suppor"
                    .Columns(16).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(16).ToolTipText = "TRAFFIC"
                    .Columns(17).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(17).ToolTipText = "FACILITIES"
                    .Columns(18).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(18).ToolTipText = "BRAND PRESENCE"
                    .Columns(19).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(19).ToolTipText = "BRAND CONCEPT"
                    .Columns(19).DefaultCellStyle.Format = "0.00"
                    .Columns(20).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(20).ToolTipText = "PRICE"
                    .Columns(21).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(21).ToolTipText = "MERCHANDISING PRACTICES"
                    .Columns(22).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(22).ToolTipText = "AREA SCORE"
                    .Columns(23).HeaderCell.Style.BackColor = Color.Black
                    .Columns(23).HeaderCell.Style.ForeColor = Color.White
                    .Columns(23).ToolTipText = "OPERATIONS or INTANGIBLES"
                    ' If no column is named "ABS_Delta", this throws. The Catch then reports the
                    ' error and ends the handler, so the header translation below is skipped.
                    .Columns("ABS_Delta").Visible = False
                    For i = 0 To .ColumnCount - 1
                        ' Header text is always rebuilt from the column Name, never from the
                        ' current header text, so repeated clicks give the same result.
                        .Columns(i).HeaderText = Utilities.Translated_Str(.Columns(i).Name)
                    Next
                    ' Commits any pending cell edit, then repaints the grid and its container so
                    ' the new styles show at once.
                    .EndEdit()
                    .Refresh()
                    .Parent.Refresh()

                End With

            ElseIf rbShares.Checked Then
                With DataGridView1
                    ' Shares view. Starts at column 1, so column 0, which the banding compares,
                    ' keeps its own format. Named share, efficiency and difference columns get two
                    ' decimals (f2); every other column gets a whole number with group separators
                    ' (N0). All columns are centred.
                    For k = 1 To .ColumnCount - 1
                        If .Columns(k).Name = "OS Diff" Or .Columns(k).Name = "OS" Or .Columns(k).Name = "ME" Then
                            .Columns(k).DefaultCellStyle.Format = "f2"
                            .Columns(k).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        ElseIf .Columns(k).Name = "MS" Or .Columns(k).Name = "MS Diff" Or .Columns(k).Name = "ME Diff" Then
                            .Columns(k).DefaultCellStyle.Format = "f2"
                            .Columns(k).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Else
                            .Columns(k).DefaultCellStyle.Format = "N0"
                            .Columns(k).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If
                        ' Difference columns are coloured by sign: below zero red, above zero
                        ' blue, zero black. Rows run only to Rows.Count - 2, so the last row keeps
                        ' its colour.
                        If .Columns(k).Name = "OS Diff" Or .Columns(k).Name = "Tot Vol Diff" Or .Columns(k).Name = "Vol Diff" Or .Columns(k).Name = "MS Diff" Or .Columns(k).Name = "ME Diff" Then
                            For j = 0 To .Rows.Count - 2
                                If Class1.NZ(.Item(k, j).Value, 0) < 0 Then
                                    .Item(k, j).Style.ForeColor = Color.Red
                                ElseIf Class1.NZ(.Item(k, j).Value, 0) > 0 Then
                                    .Item(k, j).Style.ForeColor = Color.Blue
                                Else
                                    .Item(k, j).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If
                        ' "ME" is compared against 1 rather than 0. For example, 0.8 is red, 1.2
                        ' is blue and exactly 1 is black.
                        If .Columns(k).Name = "ME" Then
                            For j = 0 To .Rows.Count - 2
                                If Class1.NZ(.Item(k, j).Value, 0) < 1 Then
                                    .Item(k, j).Style.ForeColor = Color.Red
                                ElseIf Class1.NZ(.Item(k, j).Value, 0) > 1 Then
                                    .Item(k, j).Style.ForeColor = Color.Blue
                                Else
                                    .Item(k, j).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If
                        ' Each "Avg Vol" cell is compared with the last row of the same column.
                        ' For example, with 500 in the last row, a value of 420 is red and 610 is
                        ' blue. The last row itself is not recoloured.
                        If .Columns(k).Name = "Avg Vol" Then
                            For j = 0 To .Rows.Count - 2
                                If Class1.NZ(.Item(k, j).Value, 0) < Class1.NZ(.Item(k, DataGridView1.Rows.Count - 1).Value, 0) Then
                                    .Item(k, j).Style.ForeColor = Color.Red
                                ElseIf Class1.NZ(.Item(k, j).Value, 0) > Class1.NZ(.Item(k, DataGridView1.Rows.Count - 1).Value, 0) Then
                                    .Item(k, j).Style.ForeColor = Color.Blue
                                Else
                                    .Item(k, j).Style.ForeColor = Color.Black
                                End If
                            Next

                        End If

                    Next
                End With
                ' The same first-column banding as the volume view, applied after the formatting
                ' rather than before it.
                For i = 0 To DataGridView1.Rows.Count - 1
                    If i = 0 Then
                        DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
                        Continue For

                    ElseIf DataGridView1(0, i).Value = DataGridView1(0, i - 1).Value Then
                        DataGridView1.Rows(i).DefaultCellStyle.BackColor = default_color
                    Else
                        DataGridView1.Rows(i).DefaultCellStyle.BackColor = Change_Color()
                    End If

                Next
            ElseIf rbNEB.Checked Then
                ' NEB view. Same rules as the shares view, but the two-decimal set adds the
                ' Bef/Aft columns, the sign colouring uses "Diff Vol" instead of "Vol Diff", and
                ' no background banding is applied.
                With DataGridView1
                    For k = 1 To .ColumnCount - 1
                        If .Columns(k).Name = "OS Diff" Or .Columns(k).Name = "OS Bef" Or .Columns(k).Name = "OS Aft" Or .Columns(k).Name = "ME Bef" Or .Columns(k).Name = "ME Aft" Or .Columns(k).Name = "ME Diff" Or .Columns(k).Name = "MS Aft" Or .Columns(k).Name = "MS Bef" Or .Columns(k).Name = "MS Diff" Then
                            .Columns(k).DefaultCellStyle.Format = "f2"
                            .Columns(k).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Else
                            .Columns(k).DefaultCellStyle.Format = "N0"
                            .Columns(k).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If
                        If .Columns(k).Name = "OS Diff" Or .Columns(k).Name = "Tot Vol Diff" Or .Columns(k).Name = "Diff Vol" Or .Columns(k).Name = "MS Diff" Or .Columns(k).Name = "ME Diff" Then
                            For j = 0 To .Rows.Count - 2
                                If Class1.NZ(.Item(k, j).Value, 0) < 0 Then
                                    .Item(k, j).Style.ForeColor = Color.Red
                                ElseIf Class1.NZ(.Item(k, j).Value, 0) > 0 Then
                                    .Item(k, j).Style.ForeColor = Color.Blue
                                Else
                                    .Item(k, j).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If
                        If .Columns(k).Name = "ME" Then
                            For j = 0 To .Rows.Count - 2
                                If Class1.NZ(.Item(k, j).Value, 0) < 1 Then
                                    .Item(k, j).Style.ForeColor = Color.Red
                                ElseIf Class1.NZ(.Item(k, j).Value, 0) > 1 Then
                                    .Item(k, j).Style.ForeColor = Color.Blue
                                Else
                                    .Item(k, j).Style.ForeColor = Color.Black
                                End If
                            Next
                        End If
                        If .Columns(k).Name = "Avg Vol" Then
                            For j = 0 To .Rows.Count - 2
                                If Class1.NZ(.Item(k, j).Value, 0) < Class1.NZ(.Item(k, DataGridView1.Rows.Count - 1).Value, 0) Then
                                    .Item(k, j).Style.ForeColor = Color.Red
                                ElseIf Class1.NZ(.Item(k, j).Value, 0) > Class1.NZ(.Item(k, DataGridView1.Rows.Count - 1).Value, 0) Then
                                    .Item(k, j).Style.ForeColor = Color.Blue
                                Else
                                    .Item(k, j).Style.ForeColor = Color.Black
                                End If
                            Next

                        End If
                    Next
                End With
            End If
        Catch ex As Exception
            ' Looks up the clicked column again so that flagAnimation is set back only when the
            ' failure came from the Select toggle path.
            If DataGridView1.Columns(e.ColumnIndex).Name = "Select" Then flagAnimation = True
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' chbSelect is shown only while the Shares view is not checked.
    ''' </summary>
    Private Sub Shares_CheckedChanged(sender As Object, e As EventArgs) Handles rbShares.CheckedChanged
        If rbShares.Checked Then
            chbSelect.Visible = False
        Else
            chbSelect.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The NEB view swaps the checkboxes: chbAllNEB is shown and chbSelect hidden; leaving NEB
    ''' reverses both.
    ''' </summary>
    Private Sub rbNEB_CheckedChanged(sender As Object, e As EventArgs) Handles rbNEB.CheckedChanged
        If rbNEB.Checked Then
            chbSelect.Visible = False
            chbAllNEB.Visible = True
        Else
            chbSelect.Visible = True
            chbAllNEB.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Called on the "Select" header click: colours the grid rows of the given store
    ''' as selected (True) or back to default_color (False).
    ''' </summary>
    Private Sub set_color_gdo_row(ByVal store As Object, ByVal selected As Boolean)
        ' Compares both sides as strings, so numeric and text store values match when their text
        ' is equal. A null or DBNull store becomes an empty string and matches rows with an empty
        ' STORE cell.
        For Each r As DataGridViewRow In DataGridView1.Rows
            If Convert.ToString(r.Cells("STORE").Value) = Convert.ToString(store) Then r.DefaultCellStyle.BackColor = If(selected, DataGridView1.DefaultCellStyle.SelectionBackColor, default_color)
        Next
    End Sub

End Class
