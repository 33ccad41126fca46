' Saves, checks and browses one outlet record of the OUTL table from a tabbed form. For a new
' record, Save_Click inserts a row with the keys and coordinates, then sends one UPDATE per tab
' page built from the tagged controls by setData. For an existing record it calls
' Save_Attributes_to_OUTL1 instead. When OUTL_HISTORIC exists, both paths then add a historic row
' and write the same fields into it under the same timestamp. setData also copies each value into
' the shared DataRow dr, so dt and dr must hold the current record before any save. The error list
' from QCONTROL_LA fills DataGridView1, whose click handlers and the Previous/Next buttons move
' the user to a control or to a neighbouring OUTL_ID.
Partial Public Class frmOnePAGERNorth
    Inherits System.Windows.Forms.Form

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Dim x As Integer
        Try
            ' CInt rounds fractional text rather than rejecting it, so "12.6" gives x = 13; empty
            ' or non-numeric text throws and ends the save here.
            x = CInt(txtOUTL_ID.Text)
        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Exit Sub
        End Try
        If txtOUTL_ID.Text.Trim.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        If NEW_RECORD Then
            ' Writes the rounded integer back, so every query below that concatenates
            ' txtOUTL_ID.Text gets a plain number ("12.6" becomes "13").
            txtOUTL_ID.Text = x.ToString
            ' The new coordinates replace the typed ones only when both are nonzero; a point with
            ' zero latitude or longitude keeps whatever the text boxes hold.
            If newLatitud <> 0 And newLongitud <> 0 Then
                LATY_NUM.Text = newLatitud
                LONX_NUM.Text = newLongitud
            End If
            ' A duplicate OUTL_ID stops the save before anything is written and resets
            ' Utilities.New_OUTL_ID to 0.
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" & txtOUTL_ID.Text).Rows(0).Item(0) > 0 Then
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                Utilities.New_OUTL_ID = 0
                Cursor = Cursors.Default
                Exit Sub
            Else
                Dim newID As Integer
                newID = 0
                ' ID normally equals OUTL_ID; only if that ID is already taken does it become
                ' max(ID)+1, e.g. OUTL_ID 500 with ID 500 used and max(ID) 812 gives ID 813.
                If BD.QueryView("select count(*) from OUTL where ID=" & txtOUTL_ID.Text).Rows(0).Item(0) > 0 Then
                    newID = Class1.NZ(BD.QueryView("select max(ID) from OUTL ").Rows(0).Item(0), 0) + 1
                Else
                    newID = txtOUTL_ID.Text
                End If
                ' Only the keys and coordinates go in here; every other column is filled by the
                ' per-page UPDATEs that follow.
                BD.QueryInsert("Insert into OUTL(ID,OUTL_ID, laty_num, lonx_num) values(" & newID & ",'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(txtOUTL_ID.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(LATY_NUM.Text) & "','" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(LONX_NUM.Text) & "')")
                ' Reloads the inserted row so dr is the row setData writes into and the historic
                ' insert below can read dr("ID").
                dt = BD.QueryView("select * from OUTL where OUTL_ID=" & txtOUTL_ID.Text)
                dr = dt.Rows(0)
                myOutlID = CInt(dr("OUTL_ID"))
                Cursor = Cursors.WaitCursor
                Dim strUPDATE As String = ""
                Try
                    Dim i As Integer
                    ' One UPDATE per tab page, each with the columns of that page's controls and
                    ' of their group boxes one level deep.
                    For i = 0 To TabControl1.TabPages.Count - 1
                        strUPDATE = "Update OUTL Set "
                        For Each cntl In TabControl1.TabPages(i).Controls
                            If TypeName(cntl) = "GroupBox" Then
                                For Each objChild As Object In cntl.Controls
                                    setData(strUPDATE, objChild)
                                Next
                            Else
                                setData(strUPDATE, cntl)
                            End If
                        Next
                        ' Drops the ", " left after the last fragment before the fixed columns are
                        ' appended.
                        strUPDATE = strUPDATE.Substring(0, strUPDATE.Length - 2)
                        ' Every page's UPDATE also stores the upper-cased brand, sets PMT_POST_PAY
                        ' to 1 and stamps LAST_MODIFIED with the current time.
                        strUPDATE &= ", P2_BR_NAME=""" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(UCase(cboGASBrand.Text)) & """, PMT_POST_PAY=1, LAST_MODIFIED='" & Utilities.AssembleDateTime(Now) & "' "
                        strUPDATE &= " Where OUTL_ID=" & txtOUTL_ID.Text
                        BD.QueryUpdate(strUPDATE)
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Cursor = Cursors.Default
                    Exit Sub
                End Try
                ' Clearing NEW_RECORD makes the next Save take the update branch, which finds the
                ' row by dr("ID").
                Utilities.New_OUTL_ID = txtOUTL_ID.Text
                NEW_RECORD = False
                MsgBox("Store attributes have been saved")
            End If


        Else
            ' Updates the existing row by dr("ID"); the message appears only when every page's
            ' UPDATE succeeded.
            If Save_Attributes_to_OUTL1(True, Now) Then
                MsgBox("Store attributes have been saved")
            End If
        End If
            ' Runs after either branch, and also when the main save reported a failure.
            If BD.QueryView("show tables like 'OUTL_HISTORIC'").Rows.Count > 0 Then
                'the historic table exists. Insert record prior to update.
                Dim modTime As Date
                ' The same modTime goes into the inserted row and into Save_Attributes_to_OUTL1,
                ' whose UPDATE matches the historic row on ID plus this LAST_MODIFIED.
                modTime = Now
                BD.QueryInsert("Insert into OUTL_HISTORIC(ID,OUTL_ID,LAST_MODIFIED) values(" & dr("ID") & ",'" & CInt(txtOUTL_ID.Text) & "','" & Utilities.AssembleDateTime(modTime) & "')")
                If Not (Save_Attributes_to_OUTL1(False, modTime)) Then
                    MsgBox("Store historic attributes have not been saved")
                End If
            Else
                MsgBox("no existe tabla historica")
            End If
            ' Re-runs the logic checks on dt so the error grid reflects the values just saved.
            Set_Error_Mesages()
            Cursor = Cursors.Default

    End Sub
    Private Sub OnePAGERgasLat_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState <> FormWindowState.Minimized Then

        End If
    End Sub
    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub
    Private Sub Set_Error_Mesages()
        ' As the sibling surveys (frmLAGAS_2Tabs): column 0 the message, hidden column 1 the field tag
        ' that the grid's click handlers look for.
        QCONTROL_LA.LogicChecks_Lat(dt)
        ' Error_Index_Lat serves as the error count; with none, the grid is hidden and left
        ' unchanged.
        If QCONTROL_LA.Error_Index_Lat < 1 Then
            DataGridView1.Visible = False
        Else
            With DataGridView1
                .Columns.Clear()
                .ColumnCount = 2 ' Mono: before RowCount, or the rows lack the columns' cells
                .RowCount = QCONTROL_LA.Error_Index_Lat
                .Columns(0).Width = 450
                .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
                ' Grid row i reads entry i of Errorlist_Lat's first index, taking the message from
                ' column 1 and the field tag from column 2.
                For Each myRow As DataGridViewRow In .Rows
                    myRow.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(myRow.Index, 1)
                    myRow.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(myRow.Index, 2)
                Next
                .Columns(1).Visible = False
                .Visible = True
            End With
        End If
    End Sub
    ' Called from Save_Click and ToolStripButton4_Click, as in the sibling LA surveys: adds
    ' "column=value, " for one tagged control to Update_Str and copies the value into dr.
    Public Function setData(ByRef Update_Str As String, ByVal cntl As Object) As Boolean
        Try
            ' The value from Isnothing(SelectedValue, 0) is written unquoted, so the column
            ' receives a bare value rather than a string.
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
                dr.Item(combo.Tag) = Isnothing(combo.SelectedValue, 0)
            ElseIf TypeOf cntl Is ComboBox Then
                comboBox_ = cntl
                ' Tag prefixes choose the format: "#FUEL" with index 2 adds "FUEL=2, ", "%" quotes
                ' the text and stores it trimmed and upper-cased in dr, and any other non-empty
                ' tag quotes the text as typed; an empty tag adds nothing.
                If Strings.Left(comboBox_.Tag, 1) = "#" Then
                    Update_Str = Update_Str & Strings.Right(comboBox_.Tag, Len(comboBox_.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                    dr(Strings.Right(comboBox_.Tag, Len(comboBox_.Tag) - 1)) = comboBox_.SelectedIndex
                ElseIf Strings.Left(comboBox_.Tag, 1) = "%" Then
                    Update_Str = Update_Str & Strings.Right(comboBox_.Tag, Len(comboBox_.Tag) - 1) & "='" & SqlText(comboBox_.Text) & "', "
                    dr(Strings.Right(comboBox_.Tag, Len(comboBox_.Tag) - 1)) = comboBox_.Text.Trim.ToUpper
                ElseIf comboBox_.Tag <> "" Then
                    Update_Str = Update_Str & comboBox_.Tag & "='" & SqlText(comboBox_.Text) & "', "
                    dr.Item(comboBox_.Tag) = comboBox_.Text
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' LAST_MODIFIED is skipped because both callers append it themselves, as are
                ' untagged boxes and a bare "#".
                If cntl.Tag <> "" And cntl.Tag <> "#" And cntl.Tag <> "LAST_MODIFIED" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        ' A blank box counts as 0; Str puts a leading space before a positive
                        ' number, so "12.5" becomes "= 12.5". Non-numeric text throws and goes to
                        ' the Catch.
                        Dim v As Double = IIf(cntl.Text.Trim = "", 0, cntl.Text)
                        Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(v) & ", "
                        dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = v
                    Else
                        Update_Str = Update_Str & cntl.Tag & "='" & SqlText(cntl.Text) & "', "
                        dr.Item(cntl.Tag) = cntl.Text.Trim.ToUpper
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only a Checked box gives 1; Indeterminate and Unchecked both give 0.
                Dim v As Integer = IIf(myCheckbox.CheckState = CheckState.Checked, 1, 0)
                Update_Str = Update_Str & myCheckbox.Tag & "=" & v & ", "
                dr.Item(myCheckbox.Tag) = v
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                ' Radio buttons whose tag starts with "*" add nothing to the query or to dr.
                If myRadioButton.Tag <> "" AndAlso myRadioButton.Tag.ToString.Substring(0, 1) <> "*" Then
                    Update_Str = Update_Str & myRadioButton.Tag & "=" & IIf(myRadioButton.Checked, 1, 0) & ", "
                    dr.Item(myRadioButton.Tag) = IIf(myRadioButton.Checked, 1, 0)
                End If
            End If
            Return True
        Catch ex As Exception
            ' The failing control's Tag appears in the message; fragments added before the failure
            ' stay in Update_Str, but the caller sees False.
            MsgBox(ex.Message & vbCr & "In the field: " & cntl.tag)
            Return False
        End Try
    End Function

    ' Called from Save_Click: one UPDATE per tab page of OUTL by ID, or of the
    ' OUTL_HISTORIC row this form inserted (ID + LAST_MODIFIED = fecha).
    Public Function Save_Attributes_to_OUTL1(ByVal outl As Boolean, ByVal fecha As Date) As Boolean
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim Update_Str As String
            For tab As Integer = 0 To TabControl1.TabPages.Count - 1
                ' The same loop serves both tables; outl picks which one each page's UPDATE
                ' targets.
                Update_Str = IIf(outl, "Update OUTL Set ", "Update OUTL_HISTORIC Set ")
                For Each cntl In TabControl1.TabPages(tab).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each GrBox As Object In cntl.Controls
                            ' The first control that fails ends the save; pages already sent stay
                            ' written and this page's UPDATE is never sent.
                            If Not setData(Update_Str, GrBox) Then Return False
                        Next
                    ElseIf Not setData(Update_Str, cntl) Then
                        Return False
                    End If
                Next
                ' No trimming is needed because the fixed columns follow the last ", " directly;
                ' the row is found by dr("ID").
                Update_Str = Update_Str & " P2_BR_NAME='" & SqlText(UCase(cboGASBrand.Text)) & "', LAST_MODIFIED='" & AssembleDateTime(fecha) & "' Where ID=" & dr("ID")
                ' For the historic table the timestamp also narrows the WHERE, so only the row
                ' inserted with fecha is changed.
                If Not outl Then Update_Str = Update_Str & " and LAST_MODIFIED='" & AssembleDateTime(fecha) & "'"
                BD.QueryUpdate(Update_Str)
            Next
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        Finally
            ' The cursor is reset even when a failing control makes the loop return early.
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ' Called on Load of a new outlet: blanks the tagged controls of every tab page.
    Private Sub Clear_Form()
        For tab As Integer = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(tab).Controls
                ' A control outside a group box is wrapped in a one-element array so one loop
                ' handles both cases.
                For Each c As Object In IIf(TypeName(cntl) = "GroupBox", cntl.Controls, New Control() {cntl})
                    If TypeOf c Is ComboBox Then
                        ' Clearing SelectedIndex and then Text empties editable combos whose typed
                        ' text matches no item.
                        c.SelectedIndex = -1
                        c.Text = ""
                    ElseIf TypeOf c Is TextBox Then
                        c.Text = ""
                    ElseIf TypeOf c Is CheckBox Then
                        c.Checked = False
                    ElseIf TypeOf c Is RadioButton Then
                        c.Checked = False
                    End If
                Next
            Next
        Next
    End Sub

    Private Sub OnePAGER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The shared flag is reset whenever this form closes.
        IS_THIS_A_TACTIC = False
    End Sub
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim NewField As String = ""
        ' Only the message column of a data row reacts; the header row has index -1.
        If (e.ColumnIndex = 0) And (e.RowIndex > -1) Then
            Dim i As Integer
            For i = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each objChild As Object In cntl.Controls
                            ' The leading "#" is dropped so the tag compares equal to the field
                            ' name stored in the hidden column.
                            If Strings.Left(objChild.Tag, 1) = "#" Then 'controls belonging to a multiselect section
                                NewField = Strings.Right(objChild.Tag, Len(objChild.Tag) - 1).ToString
                            Else
                                ' Untagged controls become "" and never match a stored field name.
                                If objChild.Tag <> Nothing Then
                                    NewField = objChild.Tag
                                Else
                                    NewField = ""
                                End If
                            End If
                            ' Every matching control gets focus in turn, so when several match,
                            ' the last one found keeps it.
                            If NewField = DataGridView1(1, e.RowIndex).Value.ToString Then
                                Me.TabControl1.SelectedIndex = i
                                objChild.Focus()
                            End If

                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then 'controls belonging to a multiselect section
                            NewField = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        Else
                            If cntl.Tag <> Nothing Then
                                NewField = cntl.Tag
                            Else
                                NewField = ""
                            End If
                        End If
                        If NewField = DataGridView1(1, e.RowIndex).Value.ToString Then
                            Me.TabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim NewField As String
        ' Does the same lookup as the single-click handler, but does not map an untagged control
        ' to "".
        If (e.ColumnIndex = 0) And (e.RowIndex > -1) Then
            Dim i As Integer
            For i = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each objChild As Object In cntl.Controls
                            If Strings.Left(objChild.Tag, 1) = "#" Then 'controls belonging to a multiselect section
                                NewField = Strings.Right(objChild.Tag, Len(objChild.Tag) - 1)
                            Else
                                NewField = objChild.Tag
                            End If
                            If NewField = DataGridView1(1, e.RowIndex).Value.ToString Then
                                Me.TabControl1.SelectedIndex = i
                                objChild.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then 'controls belonging to a multiselect section
                            NewField = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            NewField = cntl.Tag
                        End If
                        If NewField = DataGridView1(1, e.RowIndex).Value.ToString Then
                            Me.TabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub butDORVANEXPrevious_Click(sender As Object, e As EventArgs) Handles butDORVANEXPrevious.Click
        ' Takes the nearest lower OUTL_ID; at the first record nothing comes back and the form
        ' stays as it is.
        Dim dtOUTL As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " & myOutlID.ToString & " order by OUTL_ID desc limit 1 ;")
        If dtOUTL.Rows.Count > 0 Then
            myOutlID = CInt(dtOUTL.Rows(0)("OUTL_ID"))
        Else
            Exit Sub
        End If
        Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString
        ' dt becomes this one-row table, so dr, the later saves and the logic checks all see only
        ' the shown record.
        dt = dtOUTL
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
    End Sub

    Private Sub butDORVANEXNext_Click(sender As Object, e As EventArgs) Handles butDORVANEXNext.Click
        ' Takes the nearest higher OUTL_ID; at the last record the form stays as it is.
        Dim dtOUTL As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " & myOutlID.ToString & " order by OUTL_ID asc limit 1 ;")
        If dtOUTL.Rows.Count > 0 Then
            myOutlID = CInt(dtOUTL.Rows(0)("OUTL_ID"))
        Else
            Exit Sub
        End If
        Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString
        dt = dtOUTL
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
    End Sub

    Private Sub tsbPhoto_Click(sender As Object, e As EventArgs) Handles tsbPhoto.Click
        'open a form to show the stations photo.
        Dim p As New MyPhotos1
        ' The photo form receives the current outlet id and _myDORVANEXMap before it is shown.
        p.iniID(myOutlID, _myDORVANEXMap)
        p.Show()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    End Sub
End Class
