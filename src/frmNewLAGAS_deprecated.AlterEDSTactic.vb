' Builds an INSERT for OUTL_TAC from the form's controls, and saves named templates in
' OUTL_TEMPLATE, by walking every tab page of Btn_CSTORE. It reads each control that sits directly
' on a page or one level down inside a GroupBox, and uses the control's Tag as the column name.
' Both Create_Alter_EDS overloads share that walk. They grow a column list and a value list side
' by side and close them with Tac_Type, TACTIC_ID and PMT_POST_PAY; the three-argument overload
' also sets a new outlet id for Level tactics and skips some tags. The template handler first
' inserts a row holding only the name, then runs one UPDATE per tab page built through setData.
Imports MySql.Data.MySqlClient


Partial Public Class frmNewLAGAS_deprecated
    Inherits Syncfusion.Windows.Forms.MetroForm



    ''' <summary>
    ''' Runs its queries against bd2 rather than the form's BD. The outlet id box must hold an
    ''' integer or CInt throws. Its value is kept in outletid so that the box can be put back after
    ''' the statement is built.
    ''' </summary>
    Private Sub Create_Alter_EDS(ByVal bd2 As BDindependent, ByVal Tipo_de_Tactica As Integer, new_tactic_id As Integer)
        ' The brand text is copied before the walk, so a Tag on TextBox90 would store the brand
        ' along with the other fields.
        Me.TextBox90.Text = cboGASBrand.Text
        Dim cbo As ComboDORVANEX
        Dim cboB As System.Windows.Forms.ComboBox
        Dim sqlinsert As String
        Dim sqlvalues As String
        Dim sqlvaluesTest As String
        Dim volcampo As String
        Dim outletid As Integer

        Dim next_id As Integer

        outletid = CInt(Me.txtOUTL_ID.Text)

        ' For Level tactics (type 2), the id box is changed before the controls are read, so any
        ' control read during the walk sees the new id. Example: a max OUTL_ID of 9500 is raised
        ' to 10000 and the box shows 10001, while a max of 12000 gives 12001.
        If Tipo_de_Tactica = 2 Then       'Level


            next_id = NZ(bd2.QueryView("select max(OUTL_ID) from OUTL_TAC").Rows(0)(0), 0)

            ' The box shows the next id after the highest in OUTL_TAC, and at least 10001.
            If next_id < 10000 Then next_id = 10000

            Me.txtOUTL_ID.Text = next_id + 1


        End If


        ' Every branch below adds one column name to sqlinsert and one value to sqlvalues, which
        ' keeps the two lists aligned by position. Each piece ends with a comma, and the fixed
        ' columns at the end close both lists.
        sqlinsert = "insert into OUTL_TAC ("
        sqlvalues = " values ("
        sqlvaluesTest = ""

        ' Tab pages are visited in index order, and controls in collection order; that order
        ' becomes the column order of the statement.
        For pagina = 0 To Me.Btn_CSTORE.TabPages.Count - 1
            For Each cntl In Me.Btn_CSTORE.TabPages(pagina).Controls
                ' Only one level of nesting is read: controls inside a GroupBox are visited, but
                ' containers inside those are not.
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl2 As System.Windows.Forms.Control In cntl.Controls
                        ' ComboDORVANEX is checked before ComboBox, so it never reaches the
                        ' ComboBox branch. Inside a group box its value goes in unquoted, whereas
                        ' one placed straight on a page gets quotes.
                        If TypeOf cntl2 Is ComboDORVANEX Then
                            cbo = cntl2

                            sqlinsert += cbo.Tag & ","

                            sqlvalues += QCONTROL_JP.Isnothing(cbo.SelectedValue, 0) & ","


                        ElseIf TypeOf cntl2 Is System.Windows.Forms.ComboBox Then
                            ' The test is on the enclosing group box's Tag, so every ComboBox
                            ' inside a group tagged #RestRooms is left out of the statement.
                            If cntl.Tag = "#RestRooms" Then
                            Else

                                cboB = cntl2

                                sqlinsert += cboB.Tag & ","

                                sqlvalues += "'" & MySqlHelper.EscapeString(cboB.Text) & "',"



                            End If

                            ' Text 
                        ElseIf TypeOf cntl2 Is System.Windows.Forms.TextBox Then
                            ' Number 

                            If cntl2.Tag = "#P1_VOL_MC" Or cntl2.Tag = "#P2_VOL_MC" Or cntl2.Tag = "#P3_VOL_MC" Or cntl2.Tag = "#P4_VOL_MC" Then

                            Else


                                ' Text boxes tagged #P1_VOL_MC to #P4_VOL_MC were skipped just
                                ' above. A leading # marks a numeric column and is stripped from
                                ' the name, so Tag #PRICE with text 12 adds column PRICE and the
                                ' unquoted value 12.
                                If Strings.Left(cntl2.Tag, 1) = "#" Then
                                    sqlinsert += Strings.Right(cntl2.Tag, Len(cntl2.Tag) - 1) & ","
                                    ' Empty text is stored as NULL; other non-numeric text throws
                                    ' FormatException. The parse uses the current culture and the
                                    ' value is written with an invariant decimal point.
                                    If cntl2.Text.Trim() = "" Then
                                        sqlvalues += "NULL,"
                                    Else
                                        Dim newNum As Double = Double.Parse(cntl2.Text)

                                        sqlvalues += newNum.ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                                    End If


                                Else

                                    ' Without a #, the Tag is used as the column name unchanged
                                    ' and the text goes in as a quoted string escaped by
                                    ' MySqlHelper.EscapeString.
                                    sqlinsert += cntl2.Tag & ","

                                    sqlvalues += "'" & MySqlHelper.EscapeString(cntl2.Text) & "',"

                                End If
                            End If
                        ElseIf TypeOf cntl2 Is CheckBox Then

                            ' Only CheckState.Checked stores 1, so an Indeterminate box is stored
                            ' as 0 like an unchecked one.
                            myCheckbox = cntl2

                            sqlinsert += myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                sqlvalues += 1 & ","
                            Else
                                sqlvalues += 0 & ","
                            End If

                        ElseIf TypeOf cntl2 Is RadioButton Then

                            myRadioButton = cntl2

                            ' Radio buttons with an empty Tag, or a Tag starting with *, add
                            ' nothing. Every other button is its own column, holding 1 when
                            ' checked and 0 when not.
                            If Not myRadioButton.Tag = "" Then

                                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then


                                Else

                                    sqlinsert += myRadioButton.Tag & ","
                                    If myRadioButton.Checked = True Then
                                        sqlvalues += 1 & ","
                                    Else
                                        sqlvalues += 0 & ","
                                    End If
                                End If
                            End If

                        End If
                    Next
                Else


                    If TypeOf cntl Is ComboDORVANEX Then
                        cbo = cntl

                        sqlinsert += cbo.Tag & ","

                        ' At page level the ComboDORVANEX value is wrapped in quotes, unlike in
                        ' the group box branch.
                        sqlvalues += "'" & QCONTROL_JP.Isnothing(cbo.SelectedValue, 0) & "',"


                    ElseIf TypeOf cntl Is System.Windows.Forms.ComboBox Then

                        cboB = cntl
                        ' At page level, a ComboBox is skipped when its own Tag is #RestRooms.
                        If cntl.Tag = "#RestRooms" Then
                        Else

                            ' The Tag prefix decides what is stored. With %, the escaped text is
                            ' stored under the name after the %. With #, SelectedIndex is stored
                            ' unquoted, so no selection gives -1. Any other Tag stores the escaped
                            ' text under the whole Tag.
                            If Strings.Left(cboB.Tag, 1) = "%" Then

                                sqlinsert += Strings.Right(cboB.Tag, Len(cboB.Tag) - 1) & ","
                                sqlvalues += "'" & MySqlHelper.EscapeString(cboB.Text) & "',"
                            ElseIf Strings.Left(cboB.Tag, 1) = "#" Then

                                sqlinsert += Strings.Right(cboB.Tag, Len(cboB.Tag) - 1) & ","
                                sqlvalues += cboB.SelectedIndex & ","

                            Else
                                sqlinsert += cboB.Tag & ","

                                sqlvalues += "'" & MySqlHelper.EscapeString(cboB.Text) & "',"


                            End If
                        End If

                    ElseIf TypeOf cntl Is System.Windows.Forms.TextBox Then
                        ' Number 

                        If cntl.Tag = "#P1_VOL_MC" Or cntl.Tag = "#P2_VOL_MC" Or cntl.Tag = "#P3_VOL_MC" Or cntl.Tag = "#P4_VOL_MC" Then

                        Else

                            ' A page-level text box with an empty Tag is left out entirely.
                            ' Otherwise the # numeric rule and the empty-to-NULL rule match the
                            ' group box branch.
                            If cntl.Tag.ToString.Length > 0 Then
                                If Strings.Left(cntl.Tag, 1) = "#" Then
                                    sqlinsert += Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                                    If cntl.Text.Trim() = "" Then
                                        sqlvalues += "NULL,"
                                    Else
                                        sqlvalues += Double.Parse(cntl.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                                    End If

                                Else

                                    sqlinsert += cntl.Tag & ","
                                    sqlvalues += "'" & MySqlHelper.EscapeString(cntl.Text) & "',"

                                End If


                            End If

                        End If

                    ElseIf TypeOf cntl Is CheckBox Then

                        myCheckbox = cntl

                        sqlinsert += myCheckbox.Tag & ","
                        If myCheckbox.CheckState = CheckState.Checked Then
                            sqlvalues += 1 & ","
                        Else
                            sqlvalues += 0 & ","
                        End If

                    ElseIf TypeOf cntl Is RadioButton Then

                        myRadioButton = cntl

                        If Not myRadioButton.Tag = "" Then

                            If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then


                            Else

                                sqlinsert += myRadioButton.Tag & ","
                                If myRadioButton.Checked = True Then
                                    sqlvalues += 1 & ","
                                Else
                                    sqlvalues += 0 & ","
                                End If
                            End If


                        End If

                    End If

                End If
            Next
        Next pagina


        ' Tac_Type comes from the caller, TACTIC_ID from new_tactic_id, and PMT_POST_PAY is always
        ' 1. The last column ends with ) instead of a comma, which completes both lists.
        sqlinsert += "Tac_Type,"
        sqlvalues += Tipo_de_Tactica & ","


        sqlinsert += "TACTIC_ID,"
        sqlvalues += new_tactic_id & ","


        sqlinsert += "PMT_POST_PAY)"
        sqlvalues += 1 & ")"

        ' The box is restored only after the walk, so for type 2 any control read during the walk
        ' saw next_id+1, while the user sees the original id again.
        txtOUTL_ID.Text = outletid.ToString()


        ' Nothing is written until this call, so an exception during the walk, such as non-numeric
        ' text in a # box, leaves the table untouched.
        bd2.QueryInsert(sqlinsert & sqlvalues, "")

        MsgBox("Tactica creada")

    End Sub

    ''' <summary>
    ''' Saves the current form values as a named row in OUTL_TEMPLATE, after the user confirms and
    ''' enters a name.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        If MessageBox.Show(Me, "Are you sure you want create a new Template?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Dim Prompt As String = "Enter template Name"        ' Set prompt.
            Dim Title As String = "Create a New Template"    ' Set title.
            Dim Defaultx As String = "NewName"
            Dim value
            Dim sql As String

            ' Display message, title, and default value.
            value = InputBox(Prompt, Title, Defaultx, -1, -1)

            ' InputBox returns an empty string on Cancel, and then nothing is created.
            If CStr(value) = "" Then Exit Sub
            ' The escaped name is reused in the lookup, the delete, the insert and every per-page
            ' UPDATE.
            Dim safeValue As String = MySqlHelper.EscapeString(CStr(value))


            Dim _dt As DataTable

            _dt = BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & safeValue & "'")

            ' An existing template with the same name is deleted only if the user agrees;
            ' otherwise the handler stops with nothing changed.
            If _dt.Rows.Count > 0 Then

                If MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & safeValue & "'")
                Else
                    MsgBox("Template creation was not completed.")
                    Exit Sub
                End If

            End If

            ' The wait cursor covers the insert and all the per-page updates, and the default
            ' cursor is set again after the last one.
            Cursor = Cursors.WaitCursor

            ' The row is created with just its name first, because each UPDATE below targets it by
            ' Plantilla_NAME and would otherwise match nothing.
            sql = "Insert into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & safeValue & "');"

            BD.QueryInsert(sql)

            Dim sqlUpdate As String = ""


            ' One UPDATE is built and run per tab page, so each page's columns are written by a
            ' separate statement against the same row.
            For pagina = 0 To Me.Btn_CSTORE.TabPages.Count - 1

                sqlUpdate = "Update OUTL_TEMPLATE Set "

                For Each cntl In Me.Btn_CSTORE.TabPages(pagina).Controls

                    ' Controls tagged #OUTL_ID, #LATY_NUM or #LONX_NUM are kept out of the
                    ' template. The test applies only to page-level Tags, so a group box is
                    ' filtered by its own Tag and its children are passed on without the check.
                    If cntl.Tag <> "#OUTL_ID" And cntl.Tag <> "#LATY_NUM" And cntl.Tag <> "#LONX_NUM" Then


                        If TypeName(cntl) = "GroupBox" Then

                            For Each cntl2 As Object In cntl.Controls


                                setData(sqlUpdate, cntl2)

                            Next
                        Else
                            setData(sqlUpdate, cntl)
                        End If
                    End If

                Next

                ' The last two characters of the SET list are dropped before the WHERE clause, so
                ' the text built by setData is expected to end in a two-character separator.
                sqlUpdate = sqlUpdate.Substring(0, sqlUpdate.Length - 2)
                ' Here the name is enclosed in double quotes, which MySQL reads as a string
                ' literal in its default SQL mode.
                sqlUpdate &= " Where Plantilla_NAME=""" & safeValue & """;"

                BD.QueryUpdate(sqlUpdate)

            Next

            Cursor = Cursors.Default

            MsgBox("Template has been created.")

        End If
    End Sub

    Private Sub Create_Alter_Tac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Alter_Tac.Click


    End Sub
    ''' <summary>
    ''' Only records the tactic flag and id in form fields; nothing is read or saved here.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub
    ''' <summary>
    ''' Runs the same control walk as the three-argument overload, with these differences: it uses
    ''' the form's BD, takes Tac_Type from Tipo_de_Tactica and TACTIC_ID from
    ''' Utilities.New_Tactic_id, and leaves the outlet id box alone. It also skips no #RestRooms or
    ''' #P1_VOL_MC to #P4_VOL_MC controls and shows no message.
    ''' </summary>
    Private Sub Create_Alter_EDS()
        Me.TextBox90.Text = cboGASBrand.Text
        Dim cbo As ComboDORVANEX
        Dim cboB As System.Windows.Forms.ComboBox
        Dim sqlinsert As String
        Dim sqlvalues As String
        Dim sqlvaluesTest As String
        Dim volcampo As String

        sqlinsert = "insert into OUTL_TAC ("
        sqlvalues = " values ("
        sqlvaluesTest = ""

        For pagina = 0 To Me.Btn_CSTORE.TabPages.Count - 1
            For Each cntl In Me.Btn_CSTORE.TabPages(pagina).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl2 As System.Windows.Forms.Control In cntl.Controls
                        If TypeOf cntl2 Is ComboDORVANEX Then
                            cbo = cntl2

                            sqlinsert += cbo.Tag & ","
                            sqlvalues += QCONTROL_JP.Isnothing(cbo.SelectedValue, 0) & ","

                        ElseIf TypeOf cntl2 Is System.Windows.Forms.ComboBox Then
                            cboB = cntl2

                            sqlinsert += cboB.Tag & ","

                            sqlvalues += "'" & MySqlHelper.EscapeString(cboB.Text) & "',"

                        ElseIf TypeOf cntl2 Is System.Windows.Forms.TextBox Then

                            ' Text in a # box is always parsed here, so an empty box throws
                            ' FormatException instead of becoming NULL. The number is appended
                            ' using the current culture's formatting rather than the invariant
                            ' one.
                            If Strings.Left(cntl2.Tag, 1) = "#" Then
                                sqlinsert += Strings.Right(cntl2.Tag, Len(cntl2.Tag) - 1) & ","
                                Dim newNum As Double = Double.Parse(cntl2.Text)

                                sqlvalues += newNum & ","

                            Else

                                sqlinsert += cntl2.Tag & ","

                                sqlvalues += "'" & MySqlHelper.EscapeString(cntl2.Text) & "',"

                            End If
                        ElseIf TypeOf cntl2 Is CheckBox Then

                            myCheckbox = cntl2

                            sqlinsert += myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                sqlvalues += 1 & ","
                            Else
                                sqlvalues += 0 & ","
                            End If

                        ElseIf TypeOf cntl2 Is RadioButton Then

                            myRadioButton = cntl2

                            If Not myRadioButton.Tag = "" Then

                                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then


                                Else

                                    sqlinsert += myRadioButton.Tag & ","
                                    If myRadioButton.Checked = True Then
                                        sqlvalues += 1 & ","
                                    Else
                                        sqlvalues += 0 & ","
                                    End If
                                End If
                            End If

                        End If
                    Next
                Else


                    If TypeOf cntl Is ComboDORVANEX Then
                        cbo = cntl

                        sqlinsert += cbo.Tag & ","

                        sqlvalues += "'" & QCONTROL_JP.Isnothing(cbo.SelectedValue, 0) & "',"


                    ElseIf TypeOf cntl Is System.Windows.Forms.ComboBox Then

                        cboB = cntl

                        ' These page-level ComboBox prefix rules are the same as in the other
                        ' overload, but without the #RestRooms skip.
                        If Strings.Left(cboB.Tag, 1) = "%" Then

                            sqlinsert += Strings.Right(cboB.Tag, Len(cboB.Tag) - 1) & ","
                            sqlvalues += "'" & MySqlHelper.EscapeString(cboB.Text) & "',"
                        ElseIf Strings.Left(cboB.Tag, 1) = "#" Then

                            sqlinsert += Strings.Right(cboB.Tag, Len(cboB.Tag) - 1) & ","
                            sqlvalues += cboB.SelectedIndex & ","

                        Else
                            sqlinsert += cboB.Tag & ","

                            sqlvalues += "'" & MySqlHelper.EscapeString(cboB.Text) & "',"


                        End If


                    ElseIf TypeOf cntl Is System.Windows.Forms.TextBox Then

                        ' Page-level text boxes get no empty-Tag check here, and # boxes use the
                        ' same strict parse as inside group boxes.
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            sqlinsert += Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                            Dim newNum As Double = Double.Parse(cntl.Text)

                            sqlvalues += newNum & ","

                        Else

                            sqlinsert += cntl.Tag & ","

                            sqlvalues += "'" & MySqlHelper.EscapeString(cntl.Text) & "',"

                        End If


                    ElseIf TypeOf cntl Is CheckBox Then

                        myCheckbox = cntl

                        sqlinsert += myCheckbox.Tag & ","
                        If myCheckbox.CheckState = CheckState.Checked Then
                            sqlvalues += 1 & ","
                        Else
                            sqlvalues += 0 & ","
                        End If

                    ElseIf TypeOf cntl Is RadioButton Then

                        myRadioButton = cntl

                        If Not myRadioButton.Tag = "" Then

                            If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then


                            Else

                                sqlinsert += myRadioButton.Tag & ","
                                If myRadioButton.Checked = True Then
                                    sqlvalues += 1 & ","
                                Else
                                    sqlvalues += 0 & ","
                                End If
                            End If


                        End If

                    End If
                End If
            Next
        Next



        ' The fixed columns close both lists as in the other overload, with PMT_POST_PAY always 1.
        sqlinsert += "Tac_Type,"
        sqlvalues += Tipo_de_Tactica & ","


        sqlinsert += "TACTIC_ID,"
        sqlvalues += Utilities.New_Tactic_id & ","

        sqlinsert += "PMT_POST_PAY)"
        sqlvalues += 1 & ")"


        ' As in the other overload, nothing reaches the database until this single call.
        BD.QueryInsert(sqlinsert & sqlvalues)

    End Sub

End Class
