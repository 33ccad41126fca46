' Builds database rows for outlet tactics and templates from the values entered on the form's tab
' pages. Both Create_Alter_EDS methods walk each tab page and each GroupBox directly on it. They
' turn every tagged control into a column name and a literal value, then send one INSERT into
' OUTL_TAC that ends with the tactic type, the tactic id and a fixed PMT_POST_PAY of 1. A
' control's Tag names its column, and a leading '#' or '%' on the tag changes how the value is
' written. ToolStripButton4_Click saves the same screen as a named OUTL_TEMPLATE row through one
' UPDATE per tab page.
Imports System.ComponentModel
Imports Syncfusion.Windows.Forms.Gantt
Imports System.Math
Imports GMap.NET.MapProviders
Imports Newtonsoft.Json.Linq
Imports Newtonsoft
Imports GoogleDirections
Imports System.Drawing.Printing
Imports Syncfusion.DataSource
Imports MySql.Data.MySqlClient

Partial Public Class frmLAGAS_2Tabs
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Writes the whole screen as one new OUTL_TAC row through bd2, tagged with the given tactic
    ''' type and tactic id, then shows a confirmation. text1 collects the column list and text2 the
    ''' matching values. Every branch below appends to both or to neither, so the nth column always
    ''' lines up with the nth value.
    ''' </summary>
    Private Sub Create_Alter_EDS(bd2 As BDindependent, Tipo_de_Tactica As Integer, new_tactic_id As Integer)
        ' The brand text is copied into TextBox90 before the walk, so the walk reads the current
        ' brand from TextBox90 rather than an older value.
        TextBox90.Text = cboGASBrand.Text
        Dim cb As ComboDORVANEX
        Dim cb1 As ComboBox
        Dim text1, text2, text3 As String
        Dim old_out_id, New_Out_ID As Integer
        ' The current id is kept so it can be put back after the walk. CInt throws if the box
        ' holds text that is not a number.
        old_out_id = CInt(txtOUTL_ID.Text)

        If Tipo_de_Tactica = 2 Then
            ' Example: a highest OUTL_ID of 10450 shows 10451, while an empty table (NZ gives 0)
            ' or a highest id of 9000 both end up showing 10001.
            New_Out_ID = NZ(bd2.QueryView("select max(OUTL_ID) from OUTL_TAC").Rows(0)(0), 0)
            ' Tactic type 2 shows the next id after the highest in OUTL_TAC, and at least 10001,
            ' while the controls are read.
            If New_Out_ID < 10000 Then New_Out_ID = 10000
            txtOUTL_ID.Text = CStr(New_Out_ID + 1)
        End If

        ' Both strings end with a trailing comma after each control. The three fixed columns
        ' appended after the loop close the lists without one.
        text1 = "insert into OUTL_TAC ("
        text2 = " values ("
        text3 = ""

        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(i).Controls
                ' Only one level of nesting is read: the children of a GroupBox that sits directly
                ' on a tab page. Controls inside any deeper container are not visited.
                If TypeName(cntl) = "GroupBox" Then
                    For Each ctrl As Control In cntl.Controls
                        If TypeOf ctrl Is ComboDORVANEX Then
                            cb = CType(ctrl, ComboDORVANEX)
                            text1 = text1 & cb.Tag & ","
                            ' Inside a group box the combo's SelectedValue is written without
                            ' quotes, while the page-level branch below wraps the same value in
                            ' quotes.
                            text2 = text2 & Isnothing(cb.SelectedValue, 0) & ","
                        ElseIf TypeOf ctrl Is ComboBox Then
                            ' The test is on the enclosing GroupBox's tag, so every plain ComboBox
                            ' inside a group tagged "#RestRooms" adds no column.
                            If cntl.Tag = "#RestRooms" Then

                            Else
                                cb1 = CType(ctrl, ComboBox)
                                text1 = text1 & cb1.Tag & ","
                                text2 = text2 & "'" & MySqlHelper.EscapeString(cb1.Text) & "',"
                            End If
                        ElseIf TypeOf ctrl Is TextBox Then
                            ' The four volume boxes are never written to OUTL_TAC, whatever their
                            ' contents.
                            If ctrl.Tag = "#P1_VOL_MC" Or ctrl.Tag = "#P2_VOL_MC" Or ctrl.Tag = "#P3_VOL_MC" Or ctrl.Tag = "#P4_VOL_MC" Then Continue For
                            If Microsoft.VisualBasic.Left(ctrl.Tag, 1) = "#" Then
                                text1 = text1 & Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1) & ","
                                ' A '#' tag marks a numeric column: the '#' is dropped from the
                                ' column name and the text is parsed as a Double in the current
                                ' culture, then written with invariant formatting. Example: tag
                                ' "#LATY_NUM" with text "19,5" under a comma-decimal culture gives
                                ' column LATY_NUM and value 19.5. Empty or non-numeric text makes
                                ' Double.Parse throw, and nothing is inserted.
                                text2 = text2 & Double.Parse(ctrl.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                            Else
                                text1 = text1 & ctrl.Tag & ","
                                text2 = text2 & "'" & MySqlHelper.EscapeString(ctrl.Text) & "',"
                            End If
                        ElseIf TypeOf ctrl Is CheckBox Then
                            ' myCheckbox and myRadioButton are class members reused here as
                            ' scratch variables. A CheckBox always adds a column, and any state
                            ' other than Checked, including Indeterminate, writes 0.
                            myCheckbox = CType(ctrl, CheckBox)
                            text1 = text1 & myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                text2 = text2 & 1 & ","
                            Else
                                text2 = text2 & 0 & ","
                            End If
                        ElseIf TypeOf ctrl Is RadioButton Then
                            myRadioButton = CType(ctrl, RadioButton)
                            If myRadioButton.Tag <> "" Then
                                ' Radio buttons with an empty tag, or a tag starting with '*', add
                                ' no column. Every other radio button writes 1 when checked and 0
                                ' otherwise.
                                If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then Continue For
                                text1 = text1 & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    text2 = text2 & 1 & ","
                                Else
                                    text2 = text2 & 0 & ","
                                End If
                            End If
                        End If
                    Next
                Else
                    If TypeOf cntl Is ComboDORVANEX Then
                        cb = CType(cntl, ComboDORVANEX)
                        text1 = text1 & cb.Tag & ","
                        text2 = text2 & "'" & Isnothing(cb.SelectedValue, 0) & "',"
                    ElseIf TypeOf cntl Is ComboBox Then
                        cb1 = CType(cntl, ComboBox)
                        If cntl.Tag = "#RestRooms" Then

                        Else
                            ' For page-level combos the tag prefix picks the value written. '%'
                            ' drops the prefix and writes the quoted, escaped text. '#' drops the
                            ' prefix and writes SelectedIndex unquoted: for example, the third
                            ' item gives 2, and no selection gives -1. With no prefix the whole
                            ' tag is the column and the quoted text is the value.
                            If Microsoft.VisualBasic.Left(cb1.Tag, 1) = "%" Then
                                text1 = text1 & Microsoft.VisualBasic.Right(cb1.Tag, Len(cb1.Tag) - 1) & ","
                                text2 = text2 & "'" & MySqlHelper.EscapeString(cb1.Text) & "',"
                            Else
                                If Microsoft.VisualBasic.Left(cb1.Tag, 1) = "#" Then
                                    text1 = text1 & Microsoft.VisualBasic.Right(cb1.Tag, Len(cb1.Tag) - 1) & ","
                                    text2 = text2 & (cb1.SelectedIndex) & ","
                                Else
                                    text1 = text1 & cb1.Tag & ","
                                    text2 = text2 & "'" & MySqlHelper.EscapeString(cb1.Text) & "',"
                                End If
                            End If
                        End If

                    ElseIf TypeOf cntl Is TextBox Then
                        If cntl.Tag = "#P1_VOL_MC" Or cntl.Tag = "#P2_VOL_MC" Or cntl.Tag = "#P3_VOL_MC" Or cntl.Tag = "#P4_VOL_MC" Then Continue For
                        ' Page-level text boxes with an empty tag are left out, so labels-only
                        ' inputs without a column do not add empty entries.
                        If cntl.Tag.ToString.Length > 0 Then

                            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                                text1 = text1 & Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                                text2 = text2 & Double.Parse(cntl.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                            Else
                                text1 = text1 & cntl.Tag & ","
                                text2 = text2 & "'" & MySqlHelper.EscapeString(cntl.Text) & "',"
                            End If
                        End If
                    ElseIf TypeOf cntl Is CheckBox Then
                        myCheckbox = CType(cntl, CheckBox)
                        text1 = text1 & myCheckbox.Tag & ","
                        If myCheckbox.CheckState = CheckState.Checked Then
                            text2 = text2 & 1 & ","
                        Else
                            text2 = text2 & 0 & ","
                        End If
                    ElseIf TypeOf cntl Is RadioButton Then
                        myRadioButton = CType(cntl, RadioButton)
                        If myRadioButton.Tag <> "" Then
                            If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then Continue For
                            text1 = text1 & myRadioButton.Tag & ","
                            If myRadioButton.Checked Then
                                text2 = text2 & 1 & ","
                            Else
                                text2 = text2 & 0 & ","
                            End If
                        End If
                    End If
                End If
            Next
        Next
        ' Tac_Type and TACTIC_ID come from the arguments, not from any control, so they override
        ' nothing read during the walk only if no control uses the same column names.
        text1 = text1 & "Tac_Type,"
        text2 = text2 & Tipo_de_Tactica & ","

        text1 = text1 & "TACTIC_ID,"
        text2 = text2 & new_tactic_id & ","

        text1 = text1 & "PMT_POST_PAY)"
        text2 = text2 & 1 & ")"

        ' The displayed ID is restored before the insert runs, but the row text already holds any
        ' value read from this field during the walk. For type 2 that value is the new id.
        txtOUTL_ID.Text = old_out_id.ToString
        ' The finished statement is "insert into OUTL_TAC
        ' (cols...,Tac_Type,TACTIC_ID,PMT_POST_PAY) values (vals...,type,id,1)".
        bd2.QueryInsert(text1 & text2, "")
        MsgBox("Tactica creada")

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ' Saves the current screen as a named template row in OUTL_TEMPLATE after the user
        ' confirms and supplies a name.
        If MessageBox.Show(Me, "Are you sure you want create a new Template?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Dim Message As String = "Enter template Name"
            Dim Title As String = "Create a New Template"
            Dim DefaultValue As String = "NewName"
            Dim x As Object = InputBox(Message, Title, DefaultValue)
            ' InputBox returns an empty string when the user cancels or clears the box, and both
            ' cases stop here without touching the database.
            If CStr(x) = "" Then Exit Sub
            ' The escaped name is reused in every statement below, so the lookup, delete, insert
            ' and updates all match the same row.
            Dim safeName As String = MySqlHelper.EscapeString(CStr(x))
            Dim SQL As String
            SQL = "Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & safeName & "'"
            If BD.QueryView(SQL).Rows.Count > 0 Then
                If MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' Replacing deletes the old row outright and creates a new one, so no values
                    ' from the previous template carry over.
                    BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & safeName & "'")
                Else
                    MsgBox("Template creation was not completed.")
                    Exit Sub
                End If
            End If
            Me.Cursor = Cursors.WaitCursor
            ' The row starts with only its name. Each tab page then fills in its own columns
            ' through a separate UPDATE keyed on that name.
            SQL = "Insert into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & safeName & "');"
            BD.QueryInsert(SQL)
            Dim _set1 As String = ""
            For i As Integer = 0 To TabControl1.TabPages.Count - 1
                _set1 = "Update OUTL_TEMPLATE Set "
                For Each cntl In TabControl1.TabPages(i).Controls
                    ' The exclusion by tag applies only to controls placed directly on the page. A
                    ' GroupBox whose own tag is not one of these three has all of its children
                    ' passed to setData.
                    If cntl.Tag <> "#OUTL_ID" And cntl.Tag <> "#LATY_NUM" And cntl.Tag <> "#LONX_NUM" Then
                        If TypeName(cntl) = "GroupBox" Then
                            For Each ctr In cntl.Controls
                                setData(_set1, ctr)
                            Next
                        Else
                            setData(_set1, cntl)
                        End If
                    End If
                Next
                ' The last two characters of the SET text are cut off before the WHERE clause is
                ' added.
                _set1 = _set1.Substring(0, _set1.Length - 2)
                _set1 = _set1 & " Where Plantilla_NAME=""" & safeName & """;"
                ' One UPDATE is sent per tab page, so a form with N pages issues N updates after
                ' the single insert.
                BD.QueryUpdate(_set1)
            Next
            Me.Cursor = Cursors.Default
            MsgBox("Template has been created.")
        End If
    End Sub


    Private Sub Create_Alter_Tac_Click(sender As Object, e As EventArgs) Handles Create_Alter_Tac.Click


    End Sub


    ''' <summary>
    ''' Marks this form as showing a tactic and stores which one. Both members are set together and
    ''' nothing here clears the flag.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        Me.IS_THIS_A_TACTIC = True
        Me.myTacticID = tactic_id
    End Sub


    ''' <summary>
    ''' Builds and inserts an OUTL_TAC row the same way as the overload above, but with fewer rules.
    ''' Tac_Type and TACTIC_ID come from the members Tipo_de_Tactica and New_Tactic_id, and the row
    ''' goes through BD without a confirmation message. There is no id renumbering, no "#RestRooms"
    ''' or volume-box skip, and no skip of empty text-box tags.
    ''' </summary>
    Private Sub Create_Alter_EDS()
        TextBox90.Text = cboGASBrand.Text
        Dim cb As ComboDORVANEX
        Dim cb1 As ComboBox
        Dim text1, text2, text3 As String

        text1 = "insert into OUTL_TAC ("
        text2 = " values ("
        text3 = ""

        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each ctrl As Control In cntl.Controls
                        If TypeOf ctrl Is ComboDORVANEX Then
                            cb = CType(ctrl, ComboDORVANEX)
                            text1 = text1 & cb.Tag & ","
                            text2 = text2 & Isnothing(cb.SelectedValue, 0) & ","
                        ElseIf TypeOf ctrl Is ComboBox Then
                            cb1 = CType(ctrl, ComboBox)
                            text1 = text1 & cb1.Tag & ","
                            text2 = text2 & "'" & MySqlHelper.EscapeString(cb1.Text) & "',"
                        ElseIf TypeOf ctrl Is TextBox Then
                            If Microsoft.VisualBasic.Left(ctrl.Tag, 1) = "#" Then
                                text1 = text1 & Microsoft.VisualBasic.Right(ctrl.Tag, Len(ctrl.Tag) - 1) & ","
                                ' Here the parsed Double is concatenated with the current
                                ' culture's number formatting, unlike the invariant formatting
                                ' used by the other overload.
                                text2 = text2 & (Double.Parse(ctrl.Text)) & ","
                            Else
                                text1 = text1 & ctrl.Tag & ","
                                text2 = text2 & "'" & MySqlHelper.EscapeString(ctrl.Text) & "',"
                            End If
                        ElseIf TypeOf ctrl Is CheckBox Then
                            myCheckbox = CType(ctrl, CheckBox)
                            text1 = text1 & myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                text2 = text2 & 1 & ","
                            Else
                                text2 = text2 & 0 & ","
                            End If
                        ElseIf TypeOf ctrl Is RadioButton Then
                            myRadioButton = CType(ctrl, RadioButton)
                            If myRadioButton.Tag <> "" Then
                                If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then Continue For
                                text1 = text1 & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    text2 = text2 & 1 & ","
                                Else
                                    text2 = text2 & 0 & ","
                                End If
                            End If
                        End If
                    Next
                Else
                    If TypeOf cntl Is ComboDORVANEX Then
                        cb = CType(cntl, ComboDORVANEX)
                        text1 = text1 & cb.Tag & ","
                        text2 = text2 & "'" & Isnothing(cb.SelectedValue, 0) & "',"
                    ElseIf TypeOf cntl Is ComboBox Then
                        cb1 = CType(cntl, ComboBox)
                        ' The same '%', '#' and unprefixed tag rules as the other overload decide
                        ' the column name and value for page-level combos.
                        If Microsoft.VisualBasic.Left(cb1.Tag, 1) = "%" Then
                            text1 = text1 & Microsoft.VisualBasic.Right(cb1.Tag, Len(cb1.Tag) - 1) & ","
                            text2 = text2 & "'" & MySqlHelper.EscapeString(cb1.Text) & "',"
                        Else
                            If Microsoft.VisualBasic.Left(cb1.Tag, 1) = "#" Then
                                text1 = text1 & Microsoft.VisualBasic.Right(cb1.Tag, Len(cb1.Tag) - 1) & ","
                                text2 = text2 & (cb1.SelectedIndex) & ","
                            Else
                                text1 = text1 & cb1.Tag & ","
                                text2 = text2 & "'" & MySqlHelper.EscapeString(cb1.Text) & "',"
                            End If
                        End If
                    ElseIf TypeOf cntl Is TextBox Then
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            text1 = text1 & Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                            text2 = text2 & (Double.Parse(cntl.Text)) & ","
                        Else
                            text1 = text1 & cntl.Tag & ","
                            text2 = text2 & "'" & MySqlHelper.EscapeString(cntl.Text) & "',"
                        End If
                    ElseIf TypeOf cntl Is CheckBox Then
                        myCheckbox = CType(cntl, CheckBox)
                        text1 = text1 & myCheckbox.Tag & ","
                        If myCheckbox.CheckState = CheckState.Checked Then
                            text2 = text2 & 1 & ","
                        Else
                            text2 = text2 & 0 & ","
                        End If
                    ElseIf TypeOf cntl Is RadioButton Then
                        myRadioButton = CType(cntl, RadioButton)
                        If myRadioButton.Tag <> "" Then
                            If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then Continue For
                            text1 = text1 & myRadioButton.Tag & ","
                            If myRadioButton.Checked Then
                                text2 = text2 & 1 & ","
                            Else
                                text2 = text2 & 0 & ","
                            End If
                        End If
                    End If
                End If
            Next
        Next
        text1 = text1 & "Tac_Type,"
        ' The fixed trailing columns are appended in the same order as in the other overload, so
        ' both produce the same column layout for the walked controls.
        text2 = text2 & Tipo_de_Tactica & ","

        text1 = text1 & "TACTIC_ID,"
        text2 = text2 & New_Tactic_id & ","

        text1 = text1 & "PMT_POST_PAY)"
        text2 = text2 & 1 & ")"

        ' The single-argument QueryInsert is used here, and no message confirms the insert.
        BD.QueryInsert(text1 & text2)

    End Sub


End Class
