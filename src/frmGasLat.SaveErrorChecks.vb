' Saves the form's control values to the OUTL_TAC table and runs quality checks whose messages are
' listed in a grid. Each control's Tag holds a column name, with an optional prefix character that
' picks how the value is written. setData appends "column=value, " to an UPDATE string passed by
' reference and also copies the value into the row dr. Save_Click writes the attributes, then runs
' the checks, then stores the resulting error count. Clicking a listed error jumps to the control
' whose tag matches it.
Imports MySql.Data.MySqlClient

Partial Public Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' ComboDORVANEX is tested before ComboBox, so those controls write SelectedValue (through
    ''' Isnothing with 0) and never reach the ComboBox branches. Each branch exits, so a control is
    ''' handled by one branch only.
    ''' </summary>
    Sub setData(ByRef Update_Str As String, ByVal cntl As Object)
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
            dr(combo.Tag) = Isnothing(combo.SelectedValue, 0)
            Exit Sub
        End If

        If TypeOf cntl Is ComboBox Then
            '---aqui se parsean las lineas de ANSWERS  tipo COMBOBOX---
            comboBox_ = cntl
            ' A "#" prefix is stripped by Strings.Right(tag, Len - 1), and the selected index is
            ' written unquoted. For example, tag "#COL" with the third item selected gives "COL=2,
            ' ".
            If Strings.Left(cntl.Tag, 1) = "#" Then
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                ' A "%" prefix writes the combo text, escaped by MySqlHelper.EscapeString and
                ' wrapped in double quotes, so the SQL gets a string literal.
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Chr(34) & MySqlHelper.EscapeString(comboBox_.Text) & Chr(34) & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.Text
            Else
                '---aqui se parsean las lineas de Status  tipo COMBOBOX---
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & MySqlHelper.EscapeString(cntl.Text) & Chr(34) & ", "
                dr(cntl.Tag) = comboBox_.Text
            End If
            Exit Sub
        End If

        If TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "="
                ' A blank or all-whitespace numeric box is saved as 0 rather than left out of the
                ' SET list.
                If (IsDBNull(cntl.Text) Or cntl.Text.trim = "") Then
                    Update_Str = Update_Str & "0, "
                    dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = 0
                Else
                    ' Looks at the .NET type of the row's current value. Any type name containing
                    ' "Int" takes this path, and the parsed Double is appended through default
                    ' string conversion. Text that is not numeric makes Double.Parse throw.
                    If (dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))).GetType.Name.ToString.Contains("Int") Then
                        dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Double.Parse(cntl.Text)
                        Update_Str = Update_Str & Double.Parse(cntl.Text) & ", "
                    Else
                        ' Str formats with a period decimal separator and puts a leading space
                        ' before positive numbers. For example, 2.5 becomes " 2.5".
                        Update_Str = Update_Str & Str(Double.Parse(cntl.Text)) & ", "
                        dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Double.Parse(cntl.Text)
                    End If
                End If
            Else
                '---aqui se parsean las lineas de Status  tipo TXTBOX---
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & MySqlHelper.EscapeString(cntl.Text) & Chr(34) & ", "
                dr(cntl.Tag) = cntl.Text

            End If
            Exit Sub
        End If

        If TypeOf cntl Is CheckBox Then
            myCheckbox = cntl
            ' Only Checked counts as 1. Unchecked and Indeterminate are both saved as 0.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                dr(myCheckbox.Tag) = 1
            Else
                dr(myCheckbox.Tag) = 0
                Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
            End If
            Exit Sub
        End If


        If TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            ' Radio buttons with an empty tag, or a tag starting with "*", are skipped. They are
            ' written neither to the SQL nor to dr.
            If myRadioButton.Tag <> "" Then

                If myRadioButton.Tag.ToString.Substring(0, 1) <> "*" Then
                    If myRadioButton.Checked Then
                        Update_Str = Update_Str & myRadioButton.Tag & "=1" & ", "
                        dr(myRadioButton.Tag) = 1
                    Else
                        dr(myRadioButton.Tag) = 0
                        Update_Str = Update_Str & myRadioButton.Tag & "=0" & ", "
                    End If
                End If
            End If
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds and runs one UPDATE per tab page, resetting Update_Str for each tab. Only direct
    ''' children, plus the children of controls whose type name is exactly "GroupBox", are visited.
    ''' Nested containers go no deeper than one level.
    ''' </summary>
    Sub Save_Attributes_to_OUTL()
        Me.Cursor = Cursors.WaitCursor
        Dim Update_Str As String = ""
        For i = 0 To TabControl1.TabPages.Count - 1
            Update_Str = "Update OUTL_TAC Set "
            For Each cntl In TabControl1.TabPages(i).Controls
                '---If control is groupbox ---
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl1 In cntl.Controls
                        setData(Update_Str, cntl1)
                    Next
                Else
                    setData(Update_Str, cntl)
                End If
            Next
            ' These fixed fields close the trailing ", " left by setData. They set the upper-cased
            ' brand, PMT_POST_PAY=1 and the tactic type index.
            Update_Str &= "P2_BR_NAME=" & Chr(34) & MySqlHelper.EscapeString(UCase(cboGASBrand.Text)) & Chr(34) & ", PMT_POST_PAY=1, Tac_Type= " & Tipo_Tactica.SelectedIndex
            ' The outlet is taken from dr("OUTL_ID"), and the tactic from myTacticID.
            Update_Str &= " Where OUTL_ID=" & dr("OUTL_ID") & " And Tactic_ID = " & myTacticID

            BD.QueryUpdate(Update_Str)

        Next
        ' After every tab has been written, the tactic's RAN flag is reset to 0.
        BD.QueryUpdate("Update TACTIC set RAN=0 where Tactic_ID=" & myTacticID)
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Me.Cursor = Cursors.WaitCursor
        ' The order matters. Attributes are saved first, then the checks run, then the error count
        ' left in Error_Index_Lat is stored in QC_ERRORS.
        Save_Attributes_to_OUTL()
        Set_Error_Mesages()
        BD.QueryUpdate("Update OUTL_TAC Set QC_ERRORS=" & QCONTROL_LA.Error_Index_Lat & " Where OUTL_ID=" & myOutlID & " And  Tactic_ID=" & myTacticID)
        is_Dirty = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub

    ''' <summary>
    ''' LogicChecks_Lat(dt) runs first. The local checks then append at Error_Index_Lat, with the
    ''' message in column 1 and the target tag in column 2, and increment the index. The index
    ''' therefore serves as the error count.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        Dim donor As String


        QCONTROL_LA.LogicChecks_Lat(dt)

        donor = "P1_OFFR_ANS"

        ' When the operation type value is below 5 and none of the four offer boxes is checked, an
        ' error is added that points at P1_OFFR_ANS.
        If cboTipeOper.SelectedValue < 5 And chbP1_offr_ans.Checked = False And chbP2_offr_ans.Checked = False And chbP3_offr_ans.Checked = False And chbP4_offr_ans.Checked = False Then
            QCONTROL_LA.Errorlist_Lat(QCONTROL_LA.Error_Index_Lat, 1) = "Error: " & "There is none product offered"
            QCONTROL_LA.Errorlist_Lat(QCONTROL_LA.Error_Index_Lat, 2) = donor
            QCONTROL_LA.Error_Index_Lat = QCONTROL_LA.Error_Index_Lat + 1
        End If


        ' Empty volume boxes are filled with "0" on the form itself, so the zero test below
        ' compares numbers.
        If Me.txtP1_vol.Text.Length = 0 Then Me.txtP1_vol.Text = "0"
        If Me.txtP2_vol.Text.Length = 0 Then Me.txtP2_vol.Text = "0"
        If Me.txtP3_vol.Text.Length = 0 Then Me.txtP3_vol.Text = "0"
        If Me.txtP4_vol.Text.Length = 0 Then Me.txtP4_vol.Text = "0"

        ' When all four volumes are 0 but at least one product is offered, and the tactic type
        ' index is not 2, a New Build warning is added that points at P1_VOL.
        If cboTipeOper.SelectedValue < 5 And
            Class1.NZ(Me.txtP1_vol.Text, 0) = 0 And
            Class1.NZ(Me.txtP2_vol.Text, 0) = 0 And
            Class1.NZ(Me.txtP3_vol.Text, 0) = 0 And
            Class1.NZ(Me.txtP4_vol.Text, 0) = 0 Then
            If chbP1_offr_ans.Checked = True Or chbP2_offr_ans.Checked = True Or chbP3_offr_ans.Checked = True Or chbP4_offr_ans.Checked = True Then
                If Tipo_Tactica.SelectedIndex <> 2 Then
                    QCONTROL_LA.Errorlist_Lat(QCONTROL_LA.Error_Index_Lat, 1) = "Error: " & "Please verify this is not a New Build tactic"
                    QCONTROL_LA.Errorlist_Lat(QCONTROL_LA.Error_Index_Lat, 2) = "P1_VOL"
                    QCONTROL_LA.Error_Index_Lat = QCONTROL_LA.Error_Index_Lat + 1
                End If
            End If
        End If

        ' With no errors found, the grid is hidden.
        If QCONTROL_LA.Error_Index_Lat < 1 Then
            DataGridView1.Visible = False
            ' 615 is the height with the grid collapsed. 710 below leaves room for the visible
            ' grid.
            Me.Height = 615
            Exit Sub
        End If

        With DataGridView1
            .Columns.Clear()
            ' One grid row is made per error, and row i reads Errorlist_Lat(i, ...). The list is
            ' therefore read from index 0 up to the count minus one.
            .RowCount = QCONTROL_LA.Error_Index_Lat
            .ColumnCount = 2
            .Columns(0).Width = 450
            .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
            For Each row As DataGridViewRow In .Rows
                With row
                    .Cells(0).Value = QCONTROL_LA.Errorlist_Lat(.Index, 1)
                    .Cells(1).Value = QCONTROL_LA.Errorlist_Lat(.Index, 2)
                End With
            Next
            ' Column 1 keeps the target tag for the click handler even though it is hidden.
            .Columns(1).Visible = False
            Me.Height = 710
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Reacts only to column 0 of data rows, since RowIndex -1 is the header. It walks the tabs the
    ''' same way the save does and strips only a "#" prefix before comparing a tag to the hidden
    ''' column. The scan does not stop at a match, so the last matching control ends up with the tab
    ''' selection and focus.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        Dim ctrlName As String = ""

        If e.ColumnIndex = 0 Then

            If e.RowIndex > -1 Then
                For i = 0 To TabControl1.TabPages.Count - 1
                    For Each cntl In TabControl1.TabPages(i).Controls
                        '---If control is groupbox ---
                        If TypeName(cntl) = "GroupBox" Then
                            For Each ctr In cntl.Controls
                                If Strings.Left(ctr.Tag, 1) = "#" Then ctrlName = (Strings.Right(ctr.Tag, Len(ctr.Tag) - 1)).ToString Else If ctr.Tag <> Nothing Then ctrlName = ctr.Tag Else ctrlName = ""
                                If ctrlName = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = i
                                    ctr.Focus()
                                End If
                            Next

                        Else

                            If Strings.Left(cntl.Tag, 1) = "#" Then ctrlName = (Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)).ToString Else If cntl.Tag <> Nothing Then ctrlName = cntl.Tag Else ctrlName = ""
                            'el tag se usa para identificar que control tiene que llevar el error creado
                            If ctrlName = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = i
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If


        End If
    End Sub



End Class
