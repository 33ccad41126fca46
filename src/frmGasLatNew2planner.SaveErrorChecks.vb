Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Doubles each backslash and each double quote so the text can sit inside a double-quoted SQL
    ''' literal. For example, a"b\c becomes a""b\\c.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return CStr(value).Replace("\", "\\").Replace("""", """""")
    End Function

    ''' <summary>
    ''' Appends "column=value, " for one control to the caller's string, which is ByRef so the
    ''' caller's text grows, and writes the same value into the shared row dr. The column name is
    ''' the Tag, minus any "#" or "%" prefix. Controls of other types add nothing. Every piece ends
    ''' in ", ", so the caller must append or trim after the last one.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        If TypeOf (cntl) Is ComboDORVANEX Then
            combo = cntl
            Update_Str = Update_Str & combo.Tag & "=" & IsNothing(combo.SelectedValue, 0) & ", "
            dr.Item(combo.Tag) = IsNothing(combo.SelectedValue, 0)

        ElseIf TypeOf (cntl) Is ComboBox Then
            comboBox_ = cntl
            ' A "#" combo stores its list position, unquoted. getDataTemplate reads this back as
            ' SelectedIndex.
            If Strings.Left(cntl.Tag, 1) = "#" Then
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Chr(34) & SqlText(comboBox_.Text) & Chr(34) & ", "
                dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.Text
            Else
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & SqlText(cntl.Text) & Chr(34) & ", "
                dr.Item(cntl.Tag) = comboBox_.Text
            End If

        ElseIf TypeOf (cntl) Is TextBox Then
            ' A "#" textbox is numeric. Blank or all-space text is written as 0, both in the SQL
            ' and in dr.
            If Strings.Left(cntl.Tag, 1) = "#" Then
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "="
                If IsDBNull(cntl.Text) Or cntl.Text.trim = "" Then
                    Update_Str = Update_Str & "0, "
                    dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = 0
                Else
                    ' The branch depends on the type name of the value now in dr's column. The row
                    ' gets the parsed Double either way. Only the SQL text differs: plain
                    ' conversion here, or Str in the other branch, which always uses "." and puts
                    ' a leading space before positive numbers, so "12.5" gives " 12.5". Text that
                    ' is not a number makes Double.Parse throw out of setData.
                    If dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)).GetType.Name.ToString.Contains("Int") Then
                        dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Double.Parse(cntl.Text)
                        Update_Str = Update_Str & Double.Parse(cntl.Text) & ", "
                    Else
                        Dim volume_STR As String = Str(Double.Parse(cntl.Text))
                        Update_Str = Update_Str & Str(Double.Parse(cntl.Text)) & ", "
                        dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Double.Parse(cntl.Text)
                    End If
                End If
            Else
                ' Untagged-prefix textboxes are stored as quoted text, escaped by SqlText.
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & SqlText(cntl.Text) & Chr(34) & ", "
                dr.Item(cntl.Tag) = cntl.Text
            End If

        ElseIf TypeOf (cntl) Is CheckBox Then
            myCheckbox = cntl
            ' Only Checked gives 1. Unchecked and Indeterminate both give 0.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                dr.Item(myCheckbox.Tag) = 1

            Else
                dr.Item(myCheckbox.Tag) = 0
                Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
            End If
        ElseIf TypeOf (cntl) Is RadioButton Then
            myRadioButton = cntl
            ' A radio button with an empty Tag, or a Tag starting with "*", adds nothing to the
            ' SQL and leaves dr alone. This matches the "*" opt-out in getDataTemplate.
            If myRadioButton.Tag <> "" Then
                If myRadioButton.Tag.ToString.Substring(0, 1) <> "*" Then
                    If myRadioButton.Checked Then
                        Update_Str = Update_Str & myRadioButton.Tag & "=1" & ", "
                        dr.Item(myRadioButton.Tag) = 1

                    Else
                        dr.Item(myRadioButton.Tag) = 0
                        Update_Str = Update_Str & myRadioButton.Tag & "=0" & ", "
                    End If

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds and runs one UPDATE per tab page, so each page's fields go out in their own
    ''' statement. Only one GroupBox level is searched.
    ''' </summary>
    Public Sub Save_Attributes_to_OUTL()
        Me.Cursor = Cursors.WaitCursor
        Dim oSQL As String = ""

        For i As Int32 = 0 To TabControl1.TabPages.Count - 1
            oSQL = "Update OUTL_TAC Set "
            For Each cntl In TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each c As Object In cntl.Controls
                        setData(oSQL, c)
                    Next
                Else
                    setData(oSQL, cntl)
                End If
            Next
            ' These fixed columns follow the control list, which also takes up the ", " left by
            ' the last setData. PMT_POST_PAY is always set to 1, and Tac_Type gets the list
            ' position.
            oSQL = oSQL & "P2_BR_NAME=" & Chr(34) & SqlText(UCase(cboGASBrand.Text)) & Chr(34) & ", " &
                "PMT_POST_PAY=1, Tac_Type= " & Tipo_Tactica.SelectedIndex
            ' The row key comes from dr("OUTL_ID") and the current tactic.
            oSQL = oSQL & " Where OUTL_ID=" & dr("OUTL_ID") & " And Tactic_ID = " & myTacticID
            BD.QueryUpdate(oSQL)
        Next i

        ' Runs once, after every page has been written, and sets RAN to 0 for this tactic.
        BD.QueryUpdate("Update TACTIC set RAN=0 where Tactic_ID=" & myTacticID)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' The save comes first because setData also writes the new values into dr. The checks then
    ''' read them through dt, whose row dr is after navigation.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Me.Cursor = Cursors.WaitCursor
        Save_Attributes_to_OUTL()
        Set_Error_Mesages()

        ' QC_ERRORS stores the number of errors left by Set_Error_Mesages.
        BD.QueryUpdate("Update OUTL_TAC Set QC_ERRORS=" & QCONTROL_LA.Error_Index_Lat &
                       " Where OUTL_ID=" & myOutlID & " And  Tactic_ID=" & myTacticID)
        ' Cleared last, so the close prompt is skipped only after the writes have run.
        is_Dirty = False

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click

        Set_Error_Mesages()

    End Sub
    ''' <summary>
    ''' LogicChecks_Lat fills the error list and its count. Two form-level checks are then appended
    ''' at Error_Index_Lat. In each error entry, column 1 is the message and column 2 is the field
    ''' name used to jump to the control.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        QCONTROL_LA.LogicChecks_Lat(dt)
        ' With And, every condition is evaluated. The error is raised for an operation type below
        ' 5 when no product is offered.
        If cboTipeOper.SelectedValue < 5 And
           chbP1_offr_ans.Checked = False And
           chbP2_offr_ans.Checked = False And
           chbP3_offr_ans.Checked = False And
           chbP4_offr_ans.Checked = False Then
            QCONTROL_LA.Errorlist_Lat(QCONTROL_LA.Error_Index_Lat, 1) = "Error: There is none product offered"
            QCONTROL_LA.Errorlist_Lat(QCONTROL_LA.Error_Index_Lat, 2) = "P1_OFFR_ANS"
            QCONTROL_LA.Error_Index_Lat = QCONTROL_LA.Error_Index_Lat + 1
        End If
        ' Blank volume boxes are set to "0" in the form itself. Through SetIsDirty's TextChanged
        ' hook, this can mark the form dirty.
        If txtP1_vol.Text.Length = 0 Then txtP1_vol.Text = "0"
        If txtP2_vol.Text.Length = 0 Then txtP2_vol.Text = "0"
        If txtP3_vol.Text.Length = 0 Then txtP3_vol.Text = "0"
        If txtP4_vol.Text.Length = 0 Then txtP4_vol.Text = "0"
        ' For example, type 3, P2 offered, all volumes 0 and Tipo_Tactica index 0 adds the New
        ' Build error. Index 2 suppresses it.
        If cboTipeOper.SelectedValue < 5 And
            Class1.NZ(txtP1_vol.Text, 0) = 0 And
            Class1.NZ(txtP2_vol.Text, 0) = 0 And
            Class1.NZ(txtP3_vol.Text, 0) = 0 And
            Class1.NZ(txtP4_vol.Text, 0) = 0 Then
            If chbP1_offr_ans.Checked _
                Or chbP2_offr_ans.Checked _
                Or chbP3_offr_ans.Checked _
                Or chbP4_offr_ans.Checked Then
                If Not Tipo_Tactica.SelectedIndex = 2 Then
                    QCONTROL_LA.Errorlist_Lat(QCONTROL_LA.Error_Index_Lat, 1) = "Error: Please verify this is not a New Build tactic"
                    QCONTROL_LA.Errorlist_Lat(QCONTROL_LA.Error_Index_Lat, 2) = "P1_VOL"
                    QCONTROL_LA.Error_Index_Lat = QCONTROL_LA.Error_Index_Lat + 1
                End If
            End If
        End If
        ' With no errors the grid is hidden and the form is 615 high. Otherwise it is 710 high
        ' with the grid shown.
        If QCONTROL_LA.Error_Index_Lat < 1 Then
            With DataGridView1
                .Visible = False
            End With
            Me.Height = 615
        Else

            With DataGridView1

                ' The grid is rebuilt on every run, with one row per error. Row r.Index maps to
                ' Errorlist_Lat entry r.Index, counting from 0.
                .Columns.Clear()
                .RowCount = QCONTROL_LA.Error_Index_Lat
                .ColumnCount = 2
                .Columns(0).Width = 450
                .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
                For Each r As DataGridViewRow In .Rows
                    r.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(r.Index, 1)
                    r.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(r.Index, 2)
                Next
                ' The field-name column stays in the data for the click handlers but is not shown.
                .Columns(1).Visible = False
                Me.Height = 710
                .Visible = True
            End With
        End If
    End Sub

    ''' <summary>
    ''' Clicking the message column searches every tab, including one GroupBox level, for the
    ''' control whose Tag, minus a leading "#", equals the hidden field name. The loops do not stop
    ''' at a match, so the last match gets the tab and focus. A "%" prefix is not stripped here.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim cntl_Tag As String = ""
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                For i As Int32 = 0 To TabControl1.TabPages.Count - 1
                    For Each cntl In TabControl1.TabPages(i).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each c As Object In cntl.Controls
                                If Strings.Left(c.Tag, 1) = "#" Then
                                    cntl_Tag = Strings.Right(c.Tag, Len(c.Tag) - 1).ToString
                                Else
                                    ' A control without a Tag gets "", so it cannot match a
                                    ' non-empty field name.
                                    If c.Tag <> Nothing Then
                                        cntl_Tag = c.Tag
                                    Else
                                        cntl_Tag = ""
                                    End If
                                End If
                                If cntl_Tag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = i
                                    c.Focus()
                                End If
                            Next

                        Else
                            If Strings.Left(cntl.Tag, 1) = "#" Then
                                cntl_Tag = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                            Else
                                If cntl.Tag <> Nothing Then
                                    cntl_Tag = cntl.Tag
                                Else
                                    cntl_Tag = ""
                                End If
                            End If
                            If cntl_Tag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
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
