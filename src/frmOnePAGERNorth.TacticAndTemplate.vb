Imports System.Globalization
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Syncfusion.Grouping
Imports Syncfusion.Windows.Forms.Grid.Grouping

Partial Public Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

    Private Sub Create_Alter_EDS(bd2 As BDindependent, Tipo_de_Tactica As Integer, new_tactic_id As Integer)
        Dim i As Integer
        Dim cmb As ComboDORVANEX
        Dim cbx As ComboBox
        Dim original_id As Integer = CInt(txtOUTL_ID.Text)
        ' Type 2 draws a fresh OUTL_ID above the chosen table's maximum, never below 10001: a
        ' maximum of 9500 gives 10001, a maximum of 10450 gives 10451, and an empty table (NULL
        ' taken as 0 by NZ) also gives 10001.
        If Tipo_de_Tactica = 2 Then
            Dim max_id As Integer = NZ(bd2.QueryView("select max(OUTL_ID) from " & If(new_tactic_id = -1, "OUTL", "OUTL_TAC")).Rows(0)(0), 0)
            If max_id < 10000 Then max_id = 10000
            txtOUTL_ID.Text = max_id + 1
        End If
        Dim sql As String
        Dim txtParam As String
        If new_tactic_id = -1 Then
            sql = "insert into OUTL ("
            txtParam = " values ("
        Else
            sql = "insert into OUTL_TAC ("
            txtParam = " values ("
        End If
        Dim Control_tag As String = ""

        For i = 0 To Me.TabControl1.TabPages.Count - 1
            For Each cntl In Me.TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each elemento_en_el_Pax As Control In cntl.Controls
                        ' Inside a group a ComboDORVANEX adds its SelectedValue unquoted, or 0
                        ' when nothing is selected; at page level the same value is wrapped in
                        ' quotes.
                        If TypeOf elemento_en_el_Pax Is ComboDORVANEX Then
                            cmb = elemento_en_el_Pax
                            sql = sql & cmb.Tag & ","
                            txtParam = txtParam & Isnothing(cmb.SelectedValue, 0) & ","
                        ElseIf TypeOf elemento_en_el_Pax Is ComboBox Then
                            ' This tests the GroupBox's own Tag, not the combo's, so every plain
                            ' ComboBox inside a group tagged "#RestRooms" is left out. Combos kept
                            ' here use their Tag as the column name as it stands, with no "#" or
                            ' "%" handling.
                            If cntl.Tag = "#RestRooms" Then
                                Continue For
                            Else
                                cbx = elemento_en_el_Pax
                                sql = sql & cbx.Tag & ","
                                txtParam = txtParam & "'" & SqlText(cbx.Text) & "',"
                            End If
                        ElseIf TypeOf elemento_en_el_Pax Is TextBox Then
                            ' The four volume boxes tagged "#P1_VOL_MC" to "#P4_VOL_MC" are never
                            ' copied, whether they sit in a group or at page level.
                            If elemento_en_el_Pax.Tag = "#P1_VOL_MC" Or elemento_en_el_Pax.Tag = "#P2_VOL_MC" Or elemento_en_el_Pax.Tag = "#P3_VOL_MC" Or elemento_en_el_Pax.Tag = "#P4_VOL_MC" Then Continue For

                            ' A leading "#" marks a numeric column: the sign is dropped from the
                            ' name and SqlNumber writes the value unquoted, or NULL when the box
                            ' is blank. Other text boxes are quoted after SqlText escaping.
                            If Strings.Left(elemento_en_el_Pax.Tag, 1) = "#" Then
                                sql = sql & Strings.Right(elemento_en_el_Pax.Tag, Len(elemento_en_el_Pax.Tag) - 1) & ","
                                txtParam = txtParam & SqlNumber(elemento_en_el_Pax.Text) & ","
                            Else
                                sql = sql & elemento_en_el_Pax.Tag & ","
                                txtParam = txtParam & "'" & SqlText(elemento_en_el_Pax.Text) & "',"
                            End If
                        ElseIf TypeOf elemento_en_el_Pax Is CheckBox Then
                            myCheckbox = elemento_en_el_Pax
                            sql = sql & myCheckbox.Tag & ","
                            ' Only CheckState.Checked counts as 1; unchecked and indeterminate
                            ' both give 0.
                            If myCheckbox.CheckState = CheckState.Checked Then txtParam = txtParam & 1 & "," Else txtParam = txtParam & 0 & ","
                        ElseIf TypeOf elemento_en_el_Pax Is RadioButton Then
                            myRadioButton = elemento_en_el_Pax
                            If myRadioButton.Tag <> "" Then
                                ' Radio buttons with an empty Tag, or a Tag starting with "*", add
                                ' nothing to either list, which keeps columns and values in step.
                                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Continue For
                                sql = sql & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    txtParam = txtParam & 1 & ","
                                Else
                                    txtParam = txtParam & 0 & ","
                                End If
                            End If

                        End If
                    Next
                ElseIf TypeOf cntl Is ComboDORVANEX Then
                    cmb = cntl
                    sql = sql & cmb.Tag & ","
                    txtParam = txtParam & "'" & Isnothing(cmb.SelectedValue, 0) & "',"
                ElseIf TypeOf cntl Is ComboBox Then
                    cbx = cntl
                    If cntl.Tag = "#RestRooms" Then
                        Continue For
                    Else
                        ' At page level combo tags carry a prefix: "%" stores the typed text, "#"
                        ' stores SelectedIndex unquoted (-1 when nothing is picked), and no prefix
                        ' stores the text under the Tag as it stands.
                        If Strings.Left(cbx.Tag, 1) = "%" Then
                            sql = sql & Strings.Right(cbx.Tag, Len(cbx.Tag) - 1) & ","
                            txtParam = txtParam & "'" & SqlText(cbx.Text) & "',"
                        Else
                            If Strings.Left(cbx.Tag, 1) = "#" Then
                                sql = sql & Strings.Right(cbx.Tag, Len(cbx.Tag) - 1) & ","
                                txtParam = txtParam & cbx.SelectedIndex & ","
                            Else
                                sql = sql & cbx.Tag & ","
                                txtParam = txtParam & "'" & SqlText(cbx.Text) & "',"
                            End If
                        End If
                    End If
                ElseIf TypeOf cntl Is TextBox Then
                    If cntl.Tag = "#P1_VOL_MC" Or cntl.Tag = "#P2_VOL_MC" Or cntl.Tag = "#P3_VOL_MC" Or cntl.Tag = "#P4_VOL_MC" Then Continue For
                    ' A page-level text box with an empty Tag is skipped and adds no column.
                    If cntl.Tag.ToString.Length > 0 Then
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            sql = sql & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                            txtParam = txtParam & SqlNumber(cntl.Text) & ","
                        Else
                            sql = sql & cntl.Tag & ","
                            txtParam = txtParam & "'" & SqlText(cntl.Text) & "',"
                        End If
                    End If
                ElseIf TypeOf cntl Is CheckBox Then
                    myCheckbox = cntl
                    sql = sql & myCheckbox.Tag & ","
                    If myCheckbox.CheckState = CheckState.Checked Then txtParam = txtParam & 1 & "," Else txtParam = txtParam & 0 & ","
                ElseIf TypeOf cntl Is RadioButton Then
                    myRadioButton = cntl
                    If myRadioButton.Tag <> "" Then
                        If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Continue For
                        sql = sql & myRadioButton.Tag & ","
                        If myRadioButton.Checked Then
                            txtParam = txtParam & 1 & ","
                        Else
                            txtParam = txtParam & 0 & ","
                        End If
                    End If

                End If
            Next
        Next
        ' Every entry above ends in a comma. For OUTL the last one is cut and both lists closed;
        ' for OUTL_TAC the three appended columns close the lists instead, e.g.
        ' "...,Tac_Type,TACTIC_ID,PMT_POST_PAY)" with values "...,2,37,1)" for type 2 and tactic
        ' 37.
        If new_tactic_id = -1 Then
            sql = sql.Substring(0, sql.Length - 1) & ")"
            txtParam = txtParam.Substring(0, txtParam.Length - 1) & ")"
        Else
            sql = sql & "Tac_Type,"
            txtParam = txtParam & Tipo_de_Tactica & ","
            sql = sql & "TACTIC_ID,"
            txtParam = txtParam & new_tactic_id & ","
            sql = sql & "PMT_POST_PAY)"
            txtParam = txtParam & 1 & ")"
        End If
        ' Restoring here keeps the form on its own station; any type-2 number drawn above reaches
        ' only the SQL text already built.
        txtOUTL_ID.Text = original_id.ToString
        bd2.QueryInsert(sql & txtParam, "")
        MsgBox("creada")
    End Sub
    ''' <summary>
    ''' Saves every tagged control's value as a named row in OUTL_TEMPLATE: first a row holding only
    ''' the name, then one UPDATE per tab page filled through setData. A blank name, or a cancelled
    ''' prompt, which returns an empty string, stops before any change.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs)
        If MessageBox.Show(Me, "Are you sure you want create a new Template?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim MSG_Text = "Enter template Name"
            Dim TTL_Text = "Create a New Template"
            Dim DEF_Text = "NewName"
            Dim tmpTTL = InputBox(MSG_Text, TTL_Text, DEF_Text)
            If String.IsNullOrWhiteSpace(tmpTTL) Then Exit Sub
            ' The escaped name is used in every statement below, inside single quotes and, in the
            ' per-page UPDATE, inside double quotes; SqlText escapes both kinds.
            Dim safeTTL As String = SqlText(tmpTTL)
            If BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & safeTTL & "'").Rows.Count > 0 Then
                ' Replacing deletes the old row first, so the insert below leaves only one row
                ' with this name; declining stops without touching the table.
                If MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Call BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & safeTTL & "'")
                Else
                    MsgBox("Template creation was not completed.")
                    Exit Sub
                End If
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim sql = "Insert into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & safeTTL & "');"
            ' The row must exist before the per-page UPDATEs, which find it by Plantilla_NAME.
            BD.QueryInsert(sql)
            Dim sqlUpdate As String = ""
            For i = 0 To Me.TabControl1.TabPages.Count - 1
                sqlUpdate = "Update OUTL_TEMPLATE Set "
                For Each cntl In Me.TabControl1.TabPages(i).Controls
                    ' Page-level controls tagged "#OUTL_ID", "#LATY_NUM" or "#LONX_NUM" are left
                    ' out, so the template takes no ID or coordinates from them; controls inside a
                    ' GroupBox are not checked against this list.
                    If cntl.Tag <> "#OUTL_ID" And cntl.Tag <> "#LATY_NUM" And cntl.Tag <> "#LONX_NUM" Then
                        If TypeName(cntl) = "GroupBox" Then
                            For Each cntlTMP In cntl.Controls
                                ' setData also writes each value into dr, so building a template
                                ' updates the in-memory copy of the loaded row as well.
                                setData(sqlUpdate, cntlTMP)
                            Next
                        Else
                            setData(sqlUpdate, cntl)
                        End If
                    End If
                Next
                ' Cuts the trailing ", " left by setData; each page needs at least one field, or
                ' the cut reaches into "Set " itself.
                sqlUpdate = sqlUpdate.Substring(0, sqlUpdate.Length - 2)
                sqlUpdate = sqlUpdate & " Where Plantilla_NAME=""" & safeTTL & """;"
                BD.QueryUpdate(sqlUpdate)
            Next
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("Template has been created.")
        End If
    End Sub

    ''' <summary>
    ''' Marks the form as showing a tactic and keeps its id; FormClosing clears the flag again.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    ''' <summary>
    ''' Same walk as the overload above, but it always inserts into OUTL_TAC through BD, leaves
    ''' txtOUTL_ID unchanged, and skips neither "#RestRooms" combos nor the volume boxes. Tac_Type
    ''' comes from the Tipo_de_Tactica value in scope here, not a parameter, and TACTIC_ID from
    ''' Utilities.New_Tactic_id.
    ''' </summary>
    Private Sub Create_Alter_EDS()
        Dim i As Integer
        Dim cmb As ComboDORVANEX
        Dim cbx As ComboBox
        Dim sql As String = "insert into OUTL_TAC ("
        Dim txtParam As String = " values ("
        Dim Control_tag As String = ""

        For i = 0 To Me.TabControl1.TabPages.Count - 1
            For Each cntl In Me.TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each elemento_en_el_Pax As Control In cntl.Controls
                        If TypeOf elemento_en_el_Pax Is ComboDORVANEX Then
                            cmb = elemento_en_el_Pax
                            sql = sql & cmb.Tag & ","
                            txtParam = txtParam & Isnothing(cmb.SelectedValue, 0) & ","
                        ElseIf TypeOf elemento_en_el_Pax Is ComboBox Then
                            ' Inside a group a ComboBox's Tag is the column name as it stands and
                            ' its text is always stored quoted.
                            cbx = elemento_en_el_Pax
                            sql = sql & cbx.Tag & ","
                            txtParam = txtParam & "'" & SqlText(cbx.Text) & "',"

                        ElseIf TypeOf elemento_en_el_Pax Is TextBox Then
                            If Strings.Left(elemento_en_el_Pax.Tag, 1) = "#" Then
                                sql = sql & Strings.Right(elemento_en_el_Pax.Tag, Len(elemento_en_el_Pax.Tag) - 1) & ","
                                txtParam = txtParam & SqlNumber(elemento_en_el_Pax.Text) & ","
                            Else
                                sql = sql & elemento_en_el_Pax.Tag & ","
                                txtParam = txtParam & "'" & SqlText(elemento_en_el_Pax.Text) & "',"
                            End If
                        ElseIf TypeOf elemento_en_el_Pax Is CheckBox Then
                            myCheckbox = elemento_en_el_Pax
                            sql = sql & myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then txtParam = txtParam & 1 & "," Else txtParam = txtParam & 0 & ","
                        ElseIf TypeOf elemento_en_el_Pax Is RadioButton Then
                            myRadioButton = elemento_en_el_Pax
                            If myRadioButton.Tag <> "" Then
                                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Continue For
                                sql = sql & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    txtParam = txtParam & 1 & ","
                                Else
                                    txtParam = txtParam & 0 & ","
                                End If
                            End If

                        End If
                    Next
                ElseIf TypeOf cntl Is ComboDORVANEX Then
                    cmb = cntl
                    sql = sql & cmb.Tag & ","
                    txtParam = txtParam & "'" & Isnothing(cmb.SelectedValue, 0) & "',"
                ElseIf TypeOf cntl Is ComboBox Then
                    cbx = cntl
                    If Strings.Left(cbx.Tag, 1) = "%" Then
                        sql = sql & Strings.Right(cbx.Tag, Len(cbx.Tag) - 1) & ","
                        txtParam = txtParam & "'" & SqlText(cbx.Text) & "',"
                    Else
                        If Strings.Left(cbx.Tag, 1) = "#" Then
                            sql = sql & Strings.Right(cbx.Tag, Len(cbx.Tag) - 1) & ","
                            txtParam = txtParam & cbx.SelectedIndex & ","
                        Else
                            sql = sql & cbx.Tag & ","
                            txtParam = txtParam & "'" & SqlText(cbx.Text) & "',"
                        End If
                    End If

                ElseIf TypeOf cntl Is TextBox Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        sql = sql & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                        txtParam = txtParam & SqlNumber(cntl.Text) & ","
                    Else
                        sql = sql & cntl.Tag & ","
                        txtParam = txtParam & "'" & SqlText(cntl.Text) & "',"
                    End If
                ElseIf TypeOf cntl Is CheckBox Then
                    myCheckbox = cntl
                    sql = sql & myCheckbox.Tag & ","
                    If myCheckbox.CheckState = CheckState.Checked Then txtParam = txtParam & 1 & "," Else txtParam = txtParam & 0 & ","
                ElseIf TypeOf cntl Is RadioButton Then
                    myRadioButton = cntl
                    If myRadioButton.Tag <> "" Then
                        If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Continue For
                        sql = sql & myRadioButton.Tag & ","
                        If myRadioButton.Checked Then
                            txtParam = txtParam & 1 & ","
                        Else
                            txtParam = txtParam & 0 & ","
                        End If
                    End If

                End If
            Next
        Next

        ' No trailing comma is trimmed: the three appended columns end both lists, with
        ' PMT_POST_PAY always 1.
        sql = sql & "Tac_Type,"
        txtParam = txtParam & Tipo_de_Tactica & ","
        sql = sql & "TACTIC_ID,"
        txtParam = txtParam & Utilities.New_Tactic_id & ","
        sql = sql & "PMT_POST_PAY)"
        txtParam = txtParam & 1 & ")"
        BD.QueryInsert(sql & txtParam)
    End Sub

    ''' <summary>
    ''' Escapes text for a quoted MySQL literal. The backslash is doubled first; done later it would
    ''' double the escapes just added. Example: a'b\ becomes a\'b\\. Nothing is returned as is, and
    ''' concatenating it adds an empty value ''.
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function

    ''' <summary>
    ''' Blank or whitespace text becomes the unquoted keyword NULL. Otherwise the text is parsed in
    ''' the current culture and written with a dot decimal: under a comma-decimal culture "1,5"
    ''' becomes 1.5. Text that is not a number makes Double.Parse throw, and the insert being built
    ''' is then not run.
    ''' </summary>
    Private Function SqlNumber(value As String) As String
        If String.IsNullOrWhiteSpace(value) Then Return "NULL"
        Return Double.Parse(value).ToString(CultureInfo.InvariantCulture)
    End Function
End Class
