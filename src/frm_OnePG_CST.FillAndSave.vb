' Moves one OUTL_TAC record between its table and the controls of Panel1, using each control's Tag
' to name its column. Fill_Form copies the shared row dr into the controls. Create_New_EDS inserts
' a row built from the "NUEVA EDS" template, adjusts it, reloads dt and dr, and then calls
' Fill_Form. Save_Click writes the controls back, runs the logic checks on dt, and stores
' Error_Index_Lat as QC_ERRORS. AddDirtyEvent hooks change events that set is_Dirty, and a save
' clears it.
Partial Public Class frm_OnePG_CST
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Sub for Filling the Form, according to Table Template
    Private Sub Fill_Form()
        ' Without a loaded record, no control is touched.
        If dr Is Nothing Then
            Exit Sub
        End If
        ' Only direct children of Panel1 are filled here, while Save_Attributes_to_OUTL also walks
        ' one level into GroupBoxes.
        For Each ctl As Control In Panel1.Controls
            ' ComboDORVANEX is tested before ComboBox, so it gets lookup-list handling even if it
            ' is also a ComboBox.
            If TypeOf ctl Is ComboDORVANEX Then
                comboBCGa = ctl
                ' An empty Tag means the combo is not bound to a column, so it is skipped.
                If comboBCGa.Tag <> "" Then
                    If Not comboBCGa.DataSource Is Nothing Then
                        comboBCGa.DataSource.Clear()
                    End If
                    Dim View As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' Only lookup rows whose group equals the combo's LookUp are kept; for
                    ' example, LookUp "ZONA" gives the filter [LK_GRP_NAME] = 'ZONA'.
                    View.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"
                    If View.Count > 0 Then
                        FillComboBox(comboBCGa, View.ToTable, False, "")
                        If comboBCGa.Tag <> "" Then
                            comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag))
                        End If
                    End If
                    ' This runs even when the group has no lookup rows. IIf evaluates both
                    ' arguments, and a DBNull column selects 0.
                    comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag))
                    comboBCGa.ForeColor = Color.Black
                End If
            ElseIf TypeOf ctl Is ComboBox Then
                combo = ctl
                ' A "#" Tag: the rest of the Tag names both the DLookup_Array list and the column
                ' that holds the selected index. For "#COLOR", list COLOR is loaded and index
                ' dr("COLOR") is selected, with NZ defaulting to 0.
                If Strings.Left(ctl.Tag, 1) = "#" Then
                    combo.Items.Clear()
                    combo.Items.AddRange(DLookup_Array(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)))
                    combo.SelectedIndex = NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0)
                ElseIf Strings.Left(ctl.Tag, 1) = "%" Then
                    ' A "%" Tag shows the stored text directly, with no list loaded.
                    combo.Text = NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), "")
                Else
                    ' With no prefix, the whole Tag is both the list name and the column.
                    combo.Items.Clear()
                    combo.Items.AddRange(DLookup_Array(ctl.Tag))
                    combo.SelectedIndex = NZ(dr(ctl.Tag), 0)
                End If
            ElseIf TypeOf ctl Is TextBox Then
                ctl.ForeColor = Color.Black
                If Strings.Left(ctl.Tag, 1) = "#" Then
                    ' Coordinates are shown unformatted so their decimals survive.
                    If ctl.Tag.ToString.ToUpper = "#LATY_NUM" Or ctl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                        ctl.Text = NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0)
                    Else
                        ' Other "#" fields are parsed with the current culture and shown with
                        ' "N0", which rounds to a whole number with group separators; for example,
                        ' 1234.6 shows as "1,235" under an English culture.
                        Dim myNum As Double = Double.Parse(NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                        ctl.Text = myNum.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                    End If
                Else
                    ctl.Text = NZ(dr(ctl.Tag), "")
                End If
            ElseIf TypeOf ctl Is CheckBox Then
                myCheckbox = ctl
                myCheckbox.ForeColor = Color.Black
                ' The box is checked only when the value equals 1; any other value, or a null
                ' defaulted to 0 by NZ, unchecks it.
                If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            End If
        Next
        Refresh()
        Me.Text = "Attributes CVS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
    End Sub

    'Sub for Copy TEMPLATE NUEVA EDS to OUTL_TAC.---
    Private Sub Create_New_EDS(ByVal mystoreID As Integer)
        Try
            Dim dt_temp As New DataTable
            Dim dr_temp As DataRow
            Dim query_ins As String
            Dim query_values As String
            ' Rows(0) throws when no template row exists, and the Catch below reports it in a
            ' message box.
            dt_temp = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""NUEVA EDS"";")
            dr_temp = dt_temp.Rows(0)

            query_ins = " insert into OUTL_TAC ("
            query_values = " values ("
            ' The loop starts at column 2, so the first two columns are never copied. The key and
            ' coordinate columns are skipped because they are set separately. Each value is quoted
            ' with its single quotes doubled, and a null becomes '0'.
            For f As Integer = 2 To dt_temp.Columns.Count - 1
                If dt_temp.Columns(f).ColumnName <> "ID" And dt_temp.Columns(f).ColumnName <> "OUTL_ID" And
                    dt_temp.Columns(f).ColumnName <> "TACTIC_ID" And dt_temp.Columns(f).ColumnName <> "LONX_NUM" And dt_temp.Columns(f).ColumnName <> "LATY_NUM" Then
                    query_ins = query_ins & dt_temp.Columns(f).ColumnName & ","
                    query_values = query_values & "'" & Replace(CStr(NZ(dr_temp(f), 0)), "'", "''") & "',"
                End If

            Next
            ' OUTL_ID and TACTIC_ID are appended last, and TACTIC_ID closes both parenthesised
            ' lists.
            query_ins = query_ins & "OUTL_ID,"
            query_values = query_values & mystoreID & ","
            query_ins = query_ins & "TACTIC_ID)"
            query_values = query_values & myTacticID & ")"
            BD.QueryInsert(query_ins & query_values)
            ' A second statement on the inserted row sets Tac_Type to 2 and zeroes the four
            ' volumes.
            query_ins = "UPDATE OUTL_TAC set "
            query_ins = query_ins & "Tac_Type =" & 2 & ",P1_VOL=0,P3_VOL=0 ,P4_VOL=0 ,P2_VOL=0 ,"
            ' The invariant culture keeps the decimal point as "." whatever the local settings
            ' are.
            query_ins = query_ins & "LATY_NUM=" & Convert.ToString(fY_coord, System.Globalization.CultureInfo.InvariantCulture) & ","
            query_ins = query_ins & "LONX_NUM=" & Convert.ToString(fX_coord, System.Globalization.CultureInfo.InvariantCulture) & ","


            ' This copies P1_BR_NAME from the same row, which was just filled from the template.
            query_ins = query_ins & "P2_BR_NAME= P1_BR_NAME,"
            query_ins = query_ins & "PMT_POST_PAY=1"

            query_ins = query_ins & " where OUTL_ID=" & mystoreID & " and TACTIC_ID= " & myTacticID
            BD.QueryUpdate(query_ins)
            ' The stored row is reloaded so that dt and dr, which Fill_Form and the checks read,
            ' match the database.
            dt = BD.QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & mystoreID & " AND TACTIC_ID=" & myTacticID & ";")
            dr = dt.Rows(0)
            Fill_Form()
            ' Tac_Type is used as an index, so the value 2 set above selects the third item.
            Tipo_Tactica.SelectedIndex = dt.Rows(0).Item("Tac_Type")
            REFRES_TACTIC_TREE()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Me.Cursor = Cursors.WaitCursor
        Save_Attributes_to_OUTL()
        ' This must run before the update below, because it computes Error_Index_Lat, which is
        ' stored as QC_ERRORS.
        Set_Error_Mesages()
        BD.QueryUpdate("Update OUTL_TAC Set QC_ERRORS=" & Error_Index_Lat & " Where OUTL_ID=" & myOutlID & " And  Tactic_ID=" & myTacticID)
        REFRES_TACTIC_TREE()
        ' The flag is cleared only after a save, so later edits mark the form dirty again.
        is_Dirty = False
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub
    Private Sub Set_Error_Mesages()
        LogicChecks_Lat(dt)
        ' With no errors, the grid is hidden and the form shrinks back to height 615.
        If Error_Index_Lat < 1 Then
            DataGridView1.Visible = False
            Me.Height = 615
            Exit Sub
        End If
        With DataGridView1
            .Columns.Clear()
            ' There is one grid row per error. Row index i shows Errorlist_Lat(i, 1), and the
            ' hidden second column keeps Errorlist_Lat(i, 2).
            .RowCount = Error_Index_Lat
            .ColumnCount = 2
            .Columns.Item(0).Width = 450
            .Columns.Item(1).Width = .Columns.Item(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
            For Each row As DataGridViewRow In .Rows
                row.Cells(0).Value = Errorlist_Lat(row.Index, 1)
                row.Cells(1).Value = Errorlist_Lat(row.Index, 2)
            Next
            .Columns.Item(1).Visible = False
            Me.Height = 710
            .Visible = True
        End With
    End Sub

    ''' <summary>
    ''' The method recurses, so controls nested in containers such as GroupBoxes are also tracked. A
    ''' control that matches more than one type test gets a handler from each.
    ''' </summary>
    Private Sub AddDirtyEvent(ctrl As Control)
        For Each item As Control In ctrl.Controls
            If TypeOf item Is TextBox Then
                Dim myInput As TextBox = CType(item, TextBox)
                AddHandler myInput.TextChanged, AddressOf SetIsDirty
            End If
            If TypeOf item Is ComboBox Then
                Dim myInput As ComboBox = CType(item, ComboBox)
                AddHandler myInput.SelectedIndexChanged, AddressOf SetIsDirty
            End If
            If TypeOf item Is ComboDORVANEX Then
                Dim myInput As ComboDORVANEX = CType(item, ComboDORVANEX)
                AddHandler myInput.SelectedIndexChanged, AddressOf SetIsDirty
            End If
            If TypeOf item Is CheckBox Then
                Dim myInput As CheckBox = CType(item, CheckBox)
                AddHandler myInput.CheckedChanged, AddressOf SetIsDirty
            End If
            If TypeOf item Is RadioButton Then
                Dim myInput As RadioButton = CType(item, RadioButton)
                AddHandler myInput.CheckedChanged, AddressOf SetIsDirty
            End If
            ' recurse down to other subcontrols (if have some)
            If item.Controls.Count > 0 Then AddDirtyEvent(item)
        Next
    End Sub
    Private Sub SetIsDirty(sender As System.Object, e As System.EventArgs)
        is_Dirty = True
    End Sub

    Public Sub Save_Attributes_to_OUTL()
        Dim query As String = ""
        Me.Cursor = Cursors.WaitCursor
        query = ""
        query = "Update OUTL_TAC Set "
        For Each cntl In Panel1.Controls
            ' GroupBox children are visited only one level deep, and each control's part of the
            ' statement comes from setData.
            If TypeName(cntl) = "GroupBox" Then
                For Each subControl As Object In cntl.Controls
                    setData(query, subControl)
                Next
            Else
                setData(query, cntl)
            End If
        Next
        ' PMT_POST_PAY=1 is appended after everything setData added and before the WHERE clause.
        query = query & " PMT_POST_PAY=1"
        query = query & " Where OUTL_ID=" & dr("OUTL_ID") & " And Tactic_ID = " & myTacticID
        BD.QueryUpdate(query)
        ' After every save, RAN on the tactic is reset to 0.
        BD.QueryUpdate("Update TACTIC set RAN=0 where Tactic_ID=" & myTacticID)
        Me.Cursor = Cursors.Default
    End Sub
End Class
