Imports MySql.Data

Partial Public Class frmJP_Analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Writes the form's tagged controls back to the OUTL table and lists logic-check errors for
    ''' the current record. Each tab page's controls, plus those one level inside a GroupBox, pass
    ''' through setData, which appends "column=value, " to an UPDATE string and mirrors the value
    ''' into the shared row dr. One UPDATE is sent per tab page. Save_Click either inserts a new row
    ''' and updates it by OUTL_ID, or updates the existing row by ID through
    ''' Save_Attributes_to_OUTL. It then refreshes the error grid, where clicking a message focuses
    ''' the control whose Tag names the field. dr must hold the record before setData runs, since
    ''' every branch writes into it.
    ''' </summary>
    Dim comboBox_ As ComboBox

    Private newLatitud As Single
    Private newLongitud As Single

    ''' <summary>
    ''' Blank, Nothing or unparsable input gives 0. Parsing uses the current culture with thousands
    ''' separators allowed, while output is round-trip invariant, so SQL always gets "." as the
    ''' decimal point; for example, under a comma-decimal culture "1.234,5" returns "1234.5".
    ''' </summary>
    Private Function NumText(ByVal s As String) As String
        Dim d As Double = 0
        If s IsNot Nothing AndAlso s.Trim <> "" Then
            If Not Double.TryParse(s.Trim, System.Globalization.NumberStyles.Float Or System.Globalization.NumberStyles.AllowThousands, System.Globalization.CultureInfo.CurrentCulture, d) Then d = 0
        End If
        Return d.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The control's Tag names the column, and a leading "#" or "%" on a plain ComboBox or "#" on a
    ''' TextBox is stripped first. Update_Str is ByRef and grows by one "column=value, " pair per
    ''' handled control. Controls of any other type add nothing.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)
        If TypeOf cntl Is ComboDORVANEX Then 'If a ComboDORVANEX object
            combo = CType(cntl, ComboDORVANEX)
            ' A ComboDORVANEX writes its selected value passed through Isnothing with 0, unquoted.
            Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
            dr(combo.Tag) = Isnothing(combo.SelectedValue, 0)
        ElseIf TypeOf cntl Is ComboBox Then
            comboBox_ = CType(cntl, ComboBox)
            ' "#" stores the selected index rather than the text; for example Tag "#SIZE" with the
            ' third item selected appends "SIZE=2, ", and no selection gives -1.
            If Strings.Left(cntl.Tag, 1) = "#" Then '--% IGNORO EL TEXTO DE LOS COMBO--
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                ' "%" stores the combo's text, escaped and wrapped in double quotes.
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Chr(34) & MySqlClient.MySqlHelper.EscapeString(comboBox_.Text) & Chr(34) & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.Text
            Else
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & MySqlClient.MySqlHelper.EscapeString(cntl.Text) & Chr(34) & ", "
                dr(cntl.Tag) = comboBox_.Text
            End If
        ElseIf TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' The numeric value goes in unquoted, and dr receives the same string form.
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & NumText(cntl.Text) & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = NumText(cntl.Text)
            Else
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & MySqlClient.MySqlHelper.EscapeString(cntl.Text) & Chr(34) & ", "
                dr(cntl.Tag) = cntl.Text
            End If
        ElseIf TypeOf cntl Is CheckBox Then
            myCheckbox = CType(cntl, CheckBox)
            ' Only Checked gives 1, so an Indeterminate box is saved as 0.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str = Update_Str & myCheckbox.Tag & "=" & 1 & ", "
                dr(myCheckbox.Tag) = 1
            Else
                dr(myCheckbox.Tag) = 0
                Update_Str = Update_Str & myCheckbox.Tag & "=" & 0 & ", "
            End If
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = CType(cntl, RadioButton)
            ' Radio buttons with an empty Tag add nothing to the statement.
            If myRadioButton.Tag <> "" Then
                If myRadioButton.Tag.ToString.Substring(0, 1) <> "" Then
                    If myRadioButton.Checked = True Then
                        Update_Str = Update_Str & myRadioButton.Tag & "=" & 1 & ", "
                        dr(myRadioButton.Tag) = 1
                    Else
                        dr(myRadioButton.Tag) = 0
                        Update_Str = Update_Str & myRadioButton.Tag & "=" & 0 & ", "
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sends one UPDATE per tab page keyed by dr("ID"), then a separate update stamping
    ''' LAST_MODIFIED.
    ''' </summary>
    Public Sub Save_Attributes_to_OUTL() 'Update existing record, (not New record)
        Dim Update_Str As String = ""

        Me.Cursor = Cursors.WaitCursor

        For tb = 0 To TabControl1.TabPages.Count - 1
            ' Reset for each page, so each page's controls go out in their own statement.
            Update_Str = "Update OUTL Set "
            For Each cntl In TabControl1.TabPages(tb).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each box In cntl.Controls
                        setData(Update_Str, box)
                    Next
                Else
                    setData(Update_Str, cntl)
                End If
            Next

            ' Drops the trailing ", " left by the last pair.
            Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
            Update_Str = Update_Str & " Where ID=" & dr("ID")
            BD.QueryUpdate(Update_Str)
        Next
        BD.QueryUpdate("Update OUTL Set LAST_MODIFIED='" & AssembleDateTime(Now) & "' Where ID=" & dr("ID"))
        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox("Store attributes have been saved")

    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Dim row As Integer
        Dim Update_Str As String
        Dim newOUTL_ID As Integer

        Try
            newOUTL_ID = CInt(txtOUTL_ID.Text)
        Catch ex As Exception
            MsgBox("The OUTL ID must be a valid number.")
            Exit Sub
        End Try

        If txtOUTL_ID.Text.Trim.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        If NEW_RECORD = True Then 'La tienda es new
            ' A new record is refused when its OUTL_ID already exists.
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" & txtOUTL_ID.Text).Rows(0).Item(0) > 0 Then
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Exit Sub
            Else
                ' The new ID is one more than the largest existing ID; for example a max of 41
                ' gives 42.
                row = NZ(BD.QueryView("select max(ID) from OUTL ").Rows(0).Item(0), 0) + 1
                BD.QueryInsert("Insert into OUTL(ID,OUTL_ID) values(" & row & ",'" & txtOUTL_ID.Text & "')")
                'select * from new Values after insertion new Row
                dt = BD.QueryView("select * from OUTL where OUTL_ID=" & txtOUTL_ID.Text)
                ' dr is reloaded from the inserted row so setData writes into it and
                ' Set_Error_Mesages can read outl_ID.
                dr = dt.Rows(0)
                myOutlID = CInt(dr("OUTL_ID"))

            End If
            Me.Cursor = Cursors.WaitCursor
            For tb = 0 To TabControl1.TabPages.Count - 1
                Update_Str = "Update OUTL Set "
                For Each cntl In TabControl1.TabPages(tb).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each box In cntl.Controls
                            setData(Update_Str, box)
                        Next
                    Else
                        setData(Update_Str, cntl)
                    End If
                Next

                Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
                ' Coordinates are added only when both are nonzero, and they are appended to every
                ' page's statement, formatted invariantly.
                If newLatitud <> 0 And newLongitud <> 0 Then
                    Update_Str = Update_Str & ", " & "LATY_NUM=" & Chr(34) & newLatitud.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & Chr(34) & ", " & "LONX_NUM=" & Chr(34) & newLongitud.ToString("R", System.Globalization.CultureInfo.InvariantCulture) & Chr(34)
                End If
                ' New records are updated by OUTL_ID, whereas the existing-record path uses ID.
                Update_Str = Update_Str & " Where OUTL_ID=" & txtOUTL_ID.Text
                BD.QueryUpdate(Update_Str)
            Next
            New_OUTL_ID = txtOUTL_ID.Text 'Cuando me llamen abriendo por si mismo, abro esta tienda
            ' Clearing the flag sends later saves of this record down the update path.
            NEW_RECORD = False
            MsgBox("Store attributes have been saved")

        Else 'Esta tienda no es New
            Save_Attributes_to_OUTL()
        End If

        ' filling  data grid  with errors
        Set_Error_Mesages()
        ' Cleared so FormClosing no longer asks about unsaved changes.
        is_Dirty = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub OnePAGERgasLat_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub
    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub
    Private Sub Set_Error_Mesages()
        ' filling  data grid  with errors
        Dim dt1 As DataTable
        Dim dt2 As DataTable
        ' The message column is named by Language and falls back to ErrorMessage when that column
        ' is empty. Rules apply when producto is 0 or the product is marked Modeled in PRODS.
        dt1 = BD.queryDataTable("select formula,focusField,if(" & Language & " = '',ErrorMessage," & Language & ") as ErrorMessage from DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP " _
                               & "where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
        dt2 = BD.queryDataTable("select * from OUTL WHERE OUTL_ID=" & dr("outl_ID"))

        ' After this call the grid reads its row count from Error_Index_JP and its cells from
        ' Errorlist_JP.
        Logicchecks_japan(dr("outl_ID"), dt1, dt2)

        With DataGridView1
            .Columns.Clear()
            ' Row i gets the message from Errorlist_JP(i, 1) and the field name from
            ' Errorlist_JP(i, 2).
            .RowCount = Error_Index_JP
            .ColumnCount = 2
            .Columns.Item(0).Width = 450
            .Columns.Item(1).Width = .Columns.Item(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
            For Each row As DataGridViewRow In .Rows
                row.Cells(0).Value = Errorlist_JP(row.Index, 1)
                row.Cells(1).Value = Errorlist_JP(row.Index, 2)
            Next

            ' The field column stays hidden, but DataGridView1_CellContentClick still reads its
            ' value.
            .Columns.Item(1).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Clicking a message walks all tab pages and controls, comparing each Tag, with a leading "#"
    ''' removed, to the row's hidden field name. On a match it selects that tab and focuses the
    ''' control. The loop keeps going after a match, so the last matching control ends up focused.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim contrl As String = ""
        If e.ColumnIndex = 0 Then
            ' Header clicks report row -1 and are ignored.
            If e.RowIndex > -1 Then
                For tb = 0 To TabControl1.TabPages.Count - 1
                    For Each cntl In TabControl1.TabPages(tb).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each Obj In cntl.Controls
                                contrl = ""
                                If Strings.Left(Obj.Tag, 1) = "#" Then '--- IgnORO JUST THE TEXT,COMBO, Lat,Long--
                                    contrl = Strings.Right(Obj.Tag, Len(Obj.tag) - 1).ToString
                                ElseIf (Obj.tag <> Nothing) Then

                                    contrl = Obj.Tag
                                End If
                                If contrl = DataGridView1(1, e.RowIndex).Value.ToString Then
                                    Me.TabControl1.SelectedIndex = tb
                                    Obj.Focus()
                                End If
                            Next
                        Else 'cntl
                            contrl = ""
                            If Strings.Left(cntl.Tag, 1) = "#" Then '--- IgnORO JUST THE TEXT,COMBO, Lat,Long--
                                contrl = Strings.Right(cntl.tag, Len(cntl.Tag) - 1).ToString
                            ElseIf (cntl.tag <> Nothing) Then

                                contrl = cntl.Tag
                            End If
                            If contrl = DataGridView1(1, e.RowIndex).Value.ToString Then
                                Me.TabControl1.SelectedIndex = tb
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If
        End If

    End Sub

End Class
