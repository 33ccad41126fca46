Imports MySql.Data.MySqlClient

Partial Public Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes one control's value both into Update_Str, as a "column=value, " piece, and into the
    ''' form's current row dr. The column comes from the control's Tag. A "#" prefix marks a numeric
    ''' column and is stripped from the name. Any exception is shown with the Tag and turns into
    ''' False, so callers can stop building the statement.
    ''' </summary>
    Public Function setData(ByRef Update_Str As String, cntl As Object) As Boolean
        Try
            If TypeOf (cntl) Is ComboDORVANEX Then
                combo = cntl
                ' The SelectedValue is passed through QCONTROL_JP.Isnothing with 0 as the
                ' fallback, and it is written unquoted.
                Update_Str = Update_Str & combo.Tag & "=" & QCONTROL_JP.Isnothing(combo.SelectedValue, 0) & ", "
                dr(combo.Tag) = QCONTROL_JP.Isnothing(combo.SelectedValue, 0)
            ElseIf TypeOf (cntl) Is ComboBox Then
                comboBox_ = cntl
                ' With "#", the SelectedIndex is saved rather than the text. For example, Tag
                ' "#LEVEL" with the third item selected gives "LEVEL=2, ".
                If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                    Update_Str = Update_Str & Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                    dr(Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
                ElseIf Microsoft.VisualBasic.Left(cntl.Tag, 1) = "%" Then
                    ' With "%", the SQL gets the escaped text as typed, in double quotes, while dr
                    ' gets it trimmed and upper-cased.
                    Update_Str = Update_Str & Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1) & "=" & Chr(34) & MySqlHelper.EscapeString(comboBox_.Text) & Chr(34) & ", "
                    dr(Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1)) = comboBox_.Text.Trim.ToUpper
                Else
                    ' An untagged-prefix combo writes its text quoted and escaped. The same text,
                    ' untrimmed, goes to dr.
                    Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & MySqlHelper.EscapeString(cntl.Text) & Chr(34) & ", "
                    dr(cntl.Tag) = comboBox_.Text
                End If
            ElseIf TypeOf (cntl) Is TextBox Then
                ' LAST_MODIFIED is skipped because both save paths append their own timestamp for
                ' it.
                If cntl.tag <> "LAST_MODIFIED" Then
                    ' Text boxes with an empty Tag are not bound to any column and add nothing.
                    If cntl.Tag <> "" Then
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            ' Blank or whitespace-only text is saved as 0, so a numeric column
                            ' never receives an empty value.
                            Update_Str = Update_Str & Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1) & "=" & Str(IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, cntl.Text)) & ", "
                            dr(Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1)) = Str(IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, cntl.Text))
                        Else
                            Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & MySqlHelper.EscapeString(cntl.Text) & Chr(34) & ", "
                            ' The SQL keeps the text as typed, but dr holds it trimmed and
                            ' upper-cased.
                            dr(cntl.Tag) = cntl.Text.Trim.ToUpper
                        End If
                    End If
                End If
            ElseIf TypeOf (cntl) Is CheckBox Then
                myCheckbox = cntl
                If myCheckbox.CheckState = CheckState.Checked Then
                    ' Only Checked counts as 1. Indeterminate falls to the Else branch and saves
                    ' 0.
                    Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                    dr(myCheckbox.Tag) = 1
                Else
                    dr(myCheckbox.Tag) = 0
                    Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
                End If
            ElseIf TypeOf (cntl) Is GroupBox Then
                ' Reached for a GroupBox nested inside a group box, and for a GroupBox subtype
                ' that the callers' TypeName test does not match. Only RadioButtonDORVANEX
                ' children are read, and only Update_Str is changed, not dr.
                For Each item In cntl.Controls
                    If TypeOf (item) Is RadioButtonDORVANEX Then
                        radioDORVANEX = CType(item, RadioButtonDORVANEX)
                        ' The target column is BCGfield, and the checked button's Tag is written
                        ' unquoted as the value. Unchecked buttons add nothing, so the column
                        ' keeps the value of whichever button is checked.
                        If radioDORVANEX.BCGfield.Length > 0 And radioDORVANEX.Checked = True Then
                            Update_Str = Update_Str & radioDORVANEX.BCGfield & "=" & radioDORVANEX.Tag & ", "
                        End If
                    End If
                Next
            ElseIf TypeOf (cntl) Is RadioButtonDORVANEX Then
                radioDORVANEX = CType(cntl, RadioButtonDORVANEX)
                If radioDORVANEX.BCGfield.Length > 0 And radioDORVANEX.Checked = True Then
                    Update_Str = Update_Str & radioDORVANEX.BCGfield & "=" & radioDORVANEX.Tag & ", "
                End If
            ElseIf TypeOf (cntl) Is RadioButton Then
                myRadioButton = cntl
                ' Unlike the custom radio, both states are written, as 1 or 0. A leading "#" is
                ' optional here.
                If myRadioButton.Tag <> "" Then
                    Dim radioField As String = myRadioButton.Tag.ToString
                    If radioField.Substring(0, 1) = "#" Then
                        radioField = radioField.Substring(1)
                    End If

                    If myRadioButton.Checked = True Then
                        Update_Str = Update_Str & radioField & "=1" & ", "
                        dr(radioField) = 1
                    Else
                        dr(radioField) = 0
                        Update_Str = Update_Str & radioField & "=0" & ", "
                    End If
                End If
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message + ControlChars.Cr + "In the field: " & cntl.tag)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Builds one UPDATE per tab page from setData and runs each through BD.QueryUpdate. outl picks
    ''' between the live table, keyed by ID, and the history table, keyed by ID plus fecha. The
    ''' caller must pass the same fecha used when the history row was inserted.
    ''' </summary>
    Public Function Save_Attributes_to_OUTL1(outl As Boolean, fecha As DateTime) As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Update_Str As String = ""
            ' Update_Str restarts for each page, so a failed page leaves the pages before it
            ' already written.
            For index = 0 To TabControl1.TabPages.Count - 1
                If outl Then
                    Update_Str = "Update OUTL Set "
                Else
                    Update_Str = "Update OUTL_HISTORIC Set "
                End If

                'saving information in DB
                For Each cntl In TabControl1.TabPages.Item(index).Controls
                    ' TypeName matches the exact class name, and only one level of group box is
                    ' unpacked here.
                    If TypeName(cntl) = "GroupBox" Then
                        For Each item In cntl.Controls
                            If setData(Update_Str, item) = False Then
                                Return False
                            End If
                        Next item
                    Else
                        If setData(Update_Str, cntl) = False Then
                            Return False
                        End If
                    End If
                Next
                ' Each setData piece ends with ", ", so this tail closes the list without
                ' trimming. LAST_MODIFIED gets fecha in AssembleDateTime form.
                Update_Str = Update_Str & " P2_BR_NAME=" & Chr(34) & MySqlHelper.EscapeString(UCase(cboGASBrand.Text)) & Chr(34) & " , LAST_MODIFIED=" & Chr(34) & ZALLALIA.Utilities.AssembleDateTime(fecha) & Chr(34) & " "
                If outl Then
                    Update_Str = Update_Str & " Where ID=" & dr("ID")
                Else
                    Update_Str = Update_Str & " Where ID=" & dr("ID") & " and Fecha='" & ZALLALIA.Utilities.AssembleDateTime(fecha) & "'"
                End If
                BD.QueryUpdate(Update_Str)
            Next index
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            ' On failure the wait cursor is left set, and Save_Click restores it.
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Either inserts a new OUTL row and fills it page by page, or updates the existing one. On
    ''' success it adds a history copy when OUTL_HISTORIC exists, then refreshes the error grid.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        ' Set before the pages are read, so setData picks up the user name if this box is tagged.
        TXTpERSONA.Text = ApplicationUserName
        Dim myOUTL_ID As Integer
        Try
            ' A non-numeric OUTL ID stops the save before anything touches the database.
            myOUTL_ID = CInt(txtOUTL_ID.Text)
        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try

        If txtOUTL_ID.Text.Trim.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor
        If NEW_RECORD Then   'this is a new records
            ' Coordinates picked for a new record are copied into the boxes so setData saves them.
            ' Zero in either one leaves the boxes unchanged.
            If newLatitud <> 0 And newLongitud <> 0 Then
                LATY_NUM.Text = newLatitud
                LONX_NUM.Text = newLongitud
            End If
            ' An OUTL_ID already in the table stops the save, and New_OUTL_ID is reset to 0.
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" & txtOUTL_ID.Text).Rows(0)(0) > 0 Then
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                New_OUTL_ID = 0
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' The typed number is used for both ID and OUTL_ID. The row is then read back into dt
            ' and dr, which setData fills and Set_Error_Mesages checks.
            BD.QueryInsert("Insert into OUTL(ID,OUTL_ID) values(" & txtOUTL_ID.Text & ",'" & txtOUTL_ID.Text & "')")
            dt = BD.QueryView("select * from OUTL where OUTL_ID=" & txtOUTL_ID.Text)
            dr = dt.Rows(0)

            myOutlID = dr("OUTL_ID")
            Me.Cursor = Cursors.WaitCursor
            Dim Update_Str As String = ""
            Try
                For index = 0 To TabControl1.TabPages.Count - 1
                    Update_Str = "Update OUTL Set "

                    'saving information in DB
                    For Each cntl In TabControl1.TabPages.Item(index).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each item In cntl.Controls
                                If setData(Update_Str, item) = False Then
                                    ' Any failing control deletes the row just inserted, so no
                                    ' half-filled record stays behind.
                                    BDParams.ExecParams("Delete from OUTL where OUTL_ID=@p0", myOUTL_ID)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End If
                            Next item
                        Else
                            If setData(Update_Str, cntl) = False Then
                                BDParams.ExecParams("Delete from OUTL where OUTL_ID=@p0", myOUTL_ID)
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End If
                        End If
                    Next
                    ' This path trims the trailing ", " and then adds its own separator. For
                    ' example, "Update OUTL Set A=1, " becomes "Update OUTL Set A=1,
                    ' P2_BR_NAME=...".
                    Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
                    ' PMT_POST_PAY=1 is set only when a record is created.
                    Update_Str = Update_Str & ", P2_BR_NAME=" & Chr(34) & MySqlHelper.EscapeString(UCase(cboGASBrand.Text)) & Chr(34) & ", PMT_POST_PAY=1" & ", LAST_MODIFIED='" & ZALLALIA.Utilities.AssembleDateTime(Now()) & "' "
                    Update_Str = Update_Str & " Where OUTL_ID=" & txtOUTL_ID.Text
                    BD.QueryUpdate(Update_Str)
                Next index
            Catch Ex As Exception
                MsgBox(Ex.Message)
                BDParams.ExecParams("Delete from OUTL where OUTL_ID=@p0", myOUTL_ID)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            New_OUTL_ID = CInt(txtOUTL_ID.Text)
            ' Clearing NEW_RECORD makes the next click take the update path instead of inserting
            ' again.
            NEW_RECORD = False
            MsgBox("Store attributes have been saved")
        Else  ''this is existing record
            If Save_Attributes_to_OUTL1(True, Now()) Then
                MsgBox("Store attributes have been saved")
            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If

        If BD.QueryView("show tables like 'OUTL_HISTORIC'").Rows.Count > 0 Then 'here save to table OUTL_HISTORIC if there are one table
            Dim cur_date = Now()
            ' cur_date is inserted here and passed on unchanged, because the history UPDATE finds
            ' its row by ID and this exact timestamp.
            BD.QueryInsert("Insert into OUTL_HISTORIC(ID,OUTL_ID,fecha) values(" & dr("ID") & ",'" & txtOUTL_ID.Text & "','" & ZALLALIA.Utilities.AssembleDateTime(cur_date) & "')")
            If Save_Attributes_to_OUTL1(False, cur_date) = False Then
                MsgBox("Store historic attributes have not been saved")
            End If
        Else
            MsgBox("no existe tabla historica")
        End If

        Set_Error_Mesages()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OnePAGERgasLat_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then
        End If
    End Sub

    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub


    ''' <summary>
    ''' Runs LogicChecks_Lat on dt and shows one grid row per error found, up to Error_Index_Lat.
    ''' Column 0 shows the first text of each entry, and column 1 holds the second, hidden.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        LogicChecks_Lat(dt)
        With DataGridView1
            .Columns.Clear()
            .RowCount = Error_Index_Lat
            .ColumnCount = 2
            .Columns(0).Width = 450
            .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
            For Each row As DataGridViewRow In .Rows
                ' Errorlist_Lat takes the grid row index directly as its first index, with its
                ' second index at 1 and 2.
                row.Cells(0).Value = Errorlist_Lat(row.Index, 1)
                row.Cells(1).Value = Errorlist_Lat(row.Index, 2)
            Next
            ' Hidden only after filling, so its values stay readable from code.
            .Columns(1).Visible = False
        End With
    End Sub

End Class
