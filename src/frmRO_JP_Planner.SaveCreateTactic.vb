' Saves one outlet's attributes for a tactic into OUTL_TAC, creates a new outlet row from a
' template, runs the logic checks and lists their errors, and jumps from an error row back to the
' control for that field. A control maps to a column through its Tag, and a leading "#" marks a
' numeric field whose column is the Tag without the "#". dr_ROData and dt_ROData hold the current
' outlet row and are updated in memory alongside each SQL write, so the checks see the values just
' saved. myTacticID, with myOutlID or the row's OUTL_ID, picks the rows each statement touches.
Imports MySql.Data.MySqlClient
Partial Public Class frmRO_JP_Planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Copies the "NEW STORE" template into OUTL_TAC under a fresh outlet id and the current
    ''' tactic, resets its figures, then reloads it as the form's current row. With a maximum id of
    ''' 500, New_outlid becomes 501 and the row is inserted, updated and reread with OUTL_ID 502.
    ''' </summary>
    Private Sub Create_New_EDS()
        Dim Dt_Template As New DataTable
        ' Rows(0) below needs the template row to exist, or it throws.
        Dt_Template = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=" & Chr(34) & "NEW STORE" & Chr(34) & ";")
        Dim dr_Template As DataRow = Dt_Template.Rows(0)
        ' The maximum is taken over both OUTL and OUTL_TAC so the id is above both tables; NZ
        ' turns the NULL from two empty tables into 0.
        Dim New_outlid As Integer = Class1.NZ(BD.QueryView("select max(OUTL_ID) from( Select OUTL_ID from OUTL UNION select OUTL_ID from OUTL_TAC) as tab1;").Rows(0).Item(0), 0)
        New_outlid = New_outlid + 1
        Dim Insert As String = " insert into OUTL_TAC ("
        Dim VALUES As String = " values ("
        ' Starting at index 2 skips the first two template columns; the named columns are left out
        ' here because the id and tactic are set below and the coordinates by the UPDATE.
        For i = 2 To Dt_Template.Columns.Count - 1
            If Dt_Template.Columns(i).ColumnName <> "ID" And Dt_Template.Columns(i).ColumnName <> "OUTL_ID" And Dt_Template.Columns(i).ColumnName <> "TACTIC_ID" And Dt_Template.Columns(i).ColumnName <> "LONX_NUM" And Dt_Template.Columns(i).ColumnName <> "LATY_NUM" Then

                Insert = Insert & Dt_Template.Columns(i).ColumnName & ","
                ' Each value is quoted and escaped as a string, and a NULL template value is
                ' written as '0'.
                VALUES = VALUES & "'" & MySqlHelper.EscapeString(CStr(Class1.NZ(dr_Template.Item(i), 0))) & "',"
            End If

        Next
        Insert = Insert & "OUTL_ID" & ","
        VALUES = VALUES & New_outlid + 1 & ","
        Insert = Insert & "TACTIC_ID)"
        VALUES = VALUES & myTacticID & ")"
        BD.QueryInsert(Insert & VALUES)
        ' Zeroes the volumes and sales history, sets the tactic type to 2 and places the outlet at
        ' FX_coord/FY_coord, overriding the template values.
        Insert = "UPDATE OUTL_TAC set "
        Insert = Insert & "Tac_Type =2,"
        Insert = Insert & "P1_VOL=0,"
        Insert = Insert & "P3_VOL=0 ,"
        Insert = Insert & "P4_VOL=0 ,"
        Insert = Insert & "P2_VOL=0 ,"
        Insert = Insert & "SALES_LAST_YEAR=0 ,"
        Insert = Insert & "SALES_TWO_YEARS_AGO=0 ,"
        Insert = Insert & "LATY_NUM=" & FY_coord & ","
        Insert = Insert & "LONX_NUM=" & FX_coord & ""
        Insert = Insert & " where OUTL_ID=" & New_outlid + 1 & " and TACTIC_ID= " & myTacticID
        BD.QueryUpdate(Insert)
        ' Rereading into the shared row lets Fill_Form and later saves work on the new record.
        dt_ROData = BD.QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & New_outlid + 1 & " AND TACTIC_ID=" & myTacticID & ";")
        dr_ROData = dt_ROData.Rows(0)
        Fill_Form()
        Me.Tipo_Tactica.SelectedIndex = 2
        Me.Text = "Store Attributes: " & dr_ROData.Item("OUTL_ID") & " / " & dr_ROData.Item("Outl_Name")
        ' The query returns the single new row, so its id is inserted at index 0 of mycomboicon.
        If dt_ROData.Rows.Count > 0 Then mycomboicon.Items.Insert(dt_ROData.Rows.Count - 1, dr_ROData.Item("OUTL_ID"))
        REFRES_TACTIC_TREE()

        Me.Cursor = Cursors.Default


    End Sub
    '========================================================================
    '   Takes Control and formats into Update_String
    '   Trick #1:  Field Name comes from ControlTag (i.e. #PROD:1)
    '   Trick #2  If check void, set "0", else set "1"
    '========================================================================
    Public Sub setData(ByRef Update_Str As String, cntl As Object)
        ' This is tested before the plain ComboBox branch, so a ComboDORVANEX is saved as its
        ' numeric SelectedValue, with 0 when there is none.
        If TypeOf cntl Is ComboDORVANEX Then
            combo = cntl
            Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
            dr_ROData(combo.Tag) = Isnothing(combo.SelectedValue, 0)

        ElseIf TypeOf cntl Is ComboBox Then 'Catch old types (mostl boolean)
            RegCombo = cntl
            ' A plain ComboBox saves its text as a double-quoted, escaped string literal.
            Update_Str = Update_Str & RegCombo.Tag & "=" & Chr(34) & MySqlHelper.EscapeString(RegCombo.Text) & Chr(34) & ", "
            dr_ROData(RegCombo.Tag) = RegCombo.Text

        ElseIf TypeOf cntl Is TextBox Then
            If Strings.Left(cntl.Tag, 1) = "#" Then      'This is new control, using geo algorith
                ' A blank numeric box is set to "0" on the form itself, so the parse below has a
                ' number to read.
                If cntl.Text.Length = 0 Then cntl.Text = 0    'Needs to be zerp
                ' Str always uses a period as the decimal separator and adds a leading space for
                ' non-negative values: Tag "#P1_VOL" with text "12.5" appends "P1_VOL= 12.5, ".
                ' Text that Double.Parse cannot read throws here.
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, Double.Parse(cntl.Text))) & ", "
                dr_ROData.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Str(IIf(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, Double.Parse(cntl.Text)))
            Else    'Old Control managed by pull ComboDORVANEX
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & MySqlHelper.EscapeString(CStr(cntl.Text)) & Chr(34) & ", "
                ' The SQL part has already been appended; if the Tag is not a column of dr_ROData,
                ' only the in-memory copy is skipped.
                Try
                    dr_ROData(cntl.Tag) = cntl.Text.ToString
                Catch ex As Exception
                End Try
            End If
        ElseIf TypeOf cntl Is CheckBox Then 'Catch old types (mostl boolean)
            myCheckbox = cntl
            ' Indeterminate counts as unchecked and is saved as 0.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str = Update_Str & myCheckbox.Tag & "=" & "1" & ", "
                dr_ROData(myCheckbox.Tag) = 1
            Else
                dr_ROData(myCheckbox.Tag) = 0
                Update_Str = Update_Str & myCheckbox.Tag & "=" & "0" & ", "
            End If
        ElseIf TypeOf cntl Is RadioButton Then
            myRadioButton = cntl
            ' Radio buttons with an empty Tag add nothing to the statement.
            If myRadioButton.Tag <> "" Then
                If myRadioButton.Checked = True Then
                    Update_Str = Update_Str & myRadioButton.Tag & "=" & "1" & ", "
                    dr_ROData(myRadioButton.Tag) = 1
                Else
                    dr_ROData(myRadioButton.Tag) = 0
                    Update_Str = Update_Str & myRadioButton.Tag & "=" & "0" & ", "
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds and runs one UPDATE per tab page, then marks the tactic as not checked, reruns the
    ''' logic checks and stores the error count on the outlet.
    ''' </summary>
    Public Sub Save_Attributes_to_EDS()
        Me.Cursor = Cursors.WaitCursor
        Dim Update_Str As String = ""
        For r = 0 To TabControl1.TabPages.Count - 1 ' this should work for separate Tabs
            Update_Str = "Update OUTL_TAC Set "
            ' Only direct children of the page and of a GroupBox one level down are read; controls
            ' nested deeper are not saved.
            For Each cntl In TabControl1.TabPages(r).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each c As Control In cntl.Controls

                        ' Update_Str is passed ByRef, so each setData call appends its
                        ' "column=value, " pair to the same statement.
                        setData(Update_Str, c)
                    Next
                Else
                    setData(Update_Str, cntl)
                End If

            Next
            ' When the tactic type is shown it ends the list, so no trailing comma remains;
            ' otherwise the last ", " from setData is cut off.
            If Tipo_Tactica.Visible = True Then
                Update_Str = Update_Str & "Tac_Type= " & Tipo_Tactica.SelectedIndex
            Else
                Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
            End If
            ' The row is matched by the OUTL_ID of the in-memory row plus the current tactic.
            Update_Str = Update_Str & " Where OUTL_ID=" & dr_ROData("OUTL_ID").ToString & " And TACTIC_ID=" & myTacticID.ToString
            BD.QueryUpdate(Update_Str)
        Next
        BD.QueryUpdate("Update TACTIC set RAN=0 where Tactic_ID=" & myTacticID) ' That means Error check is recomended after save
        Me.Cursor = Cursors.Default
        ' Must run before the next line, because LogicChecks_Japan fills Error_Index_JP, which is
        ' written as QC_ERRORS.
        Set_Error_Mesages()
        ' This matches on myOutlID rather than dr_ROData's OUTL_ID, so the two must refer to the
        ' same outlet.
        BD.QueryUpdate("Update OUTL_TAC Set QC_ERRORS=" & QCONTROL_JP.Error_Index_JP & " Where OUTL_ID=" & myOutlID & " And  Tactic_ID=" & myTacticID)
    End Sub
    Private Sub Set_Error_Mesages()
        Dim dtLogic As DataTable
        ' Language holds a column name; when that column is empty for a rule, the default
        ' ErrorMessage is used. Only generic rules (producto 0) and rules for modeled products are
        ' loaded.
        dtLogic = BD.queryDataTable("select formula,focusField,if(" & Language & " = '',ErrorMessage," & Language & ") as ErrorMessage from DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
        QCONTROL_JP.LogicChecks_Japan(dr_ROData("OUTL_ID"), dtLogic, dt_ROData)
        With Me.DataGridView1
            .Columns.Clear()
            ' One grid row per error found; column 0 shows the message and column 1 holds the
            ' field name that the click handlers compare with control Tags.
            .RowCount = QCONTROL_JP.Error_Index_JP
            .ColumnCount = 2
            .Columns(0).Width = 450
            .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
            For Each row As DataGridViewRow In .Rows
                row.Cells(0).Value = QCONTROL_JP.Errorlist_JP(row.Index, 1)
                row.Cells(1).Value = QCONTROL_JP.Errorlist_JP(row.Index, 2)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Finds the control whose Tag, less any leading "#", equals the field name in the clicked
    ''' error row, switches to its tab and focuses it; if several match, the last one found keeps
    ''' the focus.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim focusfield As String

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For tb = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(tb).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each c As Control In cntl.Controls
                            If Strings.Left(c.Tag, 1) = "#" Then        'for new Controls use Geo Algorith
                                focusfield = Strings.Right(c.Tag, Len(c.Tag) - 1)       'Re Adjust codes.
                            Else
                                focusfield = c.Tag
                            End If
                            If focusfield = DataGridView1.Item(1, e.RowIndex).Value.ToString Then

                                TabControl1.SelectedIndex = tb
                                c.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then     'for new Controls use Geo Algorith
                            ' Only prints the field's current value for debugging and does not
                            ' affect which control is chosen.
                            Debug.Print(Class1.nz(dr_ROData.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString), 0))
                            focusfield = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)        'Re Adjust codes.
                        Else
                            focusfield = cntl.Tag
                        End If
                        If focusfield = DataGridView1.Item(1, e.RowIndex).Value.ToString Then

                            TabControl1.SelectedIndex = tb
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same search as the double-click handler, but a control with no Tag is compared as "" so it
    ''' cannot match a real field name.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim focusfield As String = ""

        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For tb = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(tb).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each c As Control In cntl.Controls
                            If Strings.Left(c.Tag, 1) = "#" Then     'for new Controls use Geo Algorith
                                focusfield = Strings.Right(c.Tag, Len(c.Tag) - 1).ToString     'Re Adjust codes.
                            Else
                                If c.Tag <> Nothing Then focusfield = c.Tag Else focusfield = ""
                            End If

                            If focusfield = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = tb
                                c.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then     'for new Controls use Geo Algorith
                            focusfield = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString     'Re Adjust codes.
                        Else
                            If cntl.Tag <> Nothing Then focusfield = cntl.Tag Else focusfield = ""
                        End If
                        If focusfield = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = tb
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks on the in-memory row without saving, so it sees only values already written
    ''' there by setData or loaded from the database.
    ''' </summary>
    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub

    ''' <summary>
    ''' The dirty flag is cleared only after every tab's UPDATE and the error count have been
    ''' written.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Save_Attributes_to_EDS()
        is_Dirty = False
    End Sub

    ''' <summary>
    ''' Empties the form and sets NEW_RECORD; nothing is written to the database here.
    ''' </summary>
    Private Sub Insert_Click(sender As Object, e As EventArgs)

        Clear_Form()
        Me.Text = "Attributes: New"
        NEW_RECORD = True

    End Sub

    Private Sub Picture_Click(sender As Object, e As EventArgs) Handles Picture.Click
        ' Val gives 0 when the combo text is not numeric.
        myOutlID = Val(mycomboicon.Text)

        ' Tries the upper-case ".JPG" name first and then ".jpg"; either one opens the same photo
        ' viewer for the outlet and map.
        If ExistWebPic(Utilities.Photos_Dir & myOutlID & "A.JPG") Then
            Dim f As MyPhotos1
            f = New MyPhotos1
            f.iniID(myOutlID, _myBCGmap)
            f.Show()
        Else
            If ExistWebPic(Utilities.Photos_Dir & myOutlID & "A.jpg") Then
                Dim f As MyPhotos1
                f = New MyPhotos1
                f.iniID(myOutlID, _myBCGmap)
                f.Show()
            Else
                MsgBox("No Picture available for outlet " & myOutlID)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Centres the map on the outlet's stored coordinates; PointLatLng takes latitude first, so
    ''' LATY_NUM comes before LONX_NUM.
    ''' </summary>
    Private Sub CenterMap_Click(sender As Object, e As EventArgs) Handles CENTERMAP.Click
        Dim dt_outl As New DataTable
        Dim myoutlRow As DataRow
        Dim query As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dt_outl = BD.queryDataTable(query)
        If dt_outl.Rows.Count > 0 Then
            myoutlRow = dt_outl.Rows(0)
            Try
                _myBCGmap.Position = New GMap.NET.PointLatLng(Convert.ToDouble(myoutlRow.Item("LATY_NUM")), Convert.ToDouble(myoutlRow.Item("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Index 0 of Tipo_Tactica means no tactic type was chosen, so the save dialog is opened only
    ''' for a higher index.
    ''' </summary>
    Private Sub CreateTactic_Click(sender As Object, e As EventArgs) Handles CreateTactic.Click
        Dim f As Save_Tac_Frm
        IS_THIS_A_TACTIC = True
        If Tipo_Tactica.SelectedIndex > 0 Then
            Utilities.Tipo_de_Tactica = Tipo_Tactica.SelectedIndex
            f = New Save_Tac_Frm
            f.setOutl(myOutlID)

            f.ShowDialog(Me)
            f.Dispose()
            ' NB_Cancel_Early is read after the modal dialog closes; when it is set, nothing is
            ' created.
            If NB_Cancel_Early Then Exit Sub

            ' The dialog must leave a non-empty Tactic_File_Name before the tactic is created, the
            ' tree refreshed and the form closed.
            If Tactic_File_Name <> "" Then ' As comming from Store, create an empty Tactic
                Create_Alter_EDS()

                Utilities.New_Tactic_File = False

                REFRES_TACTIC_TREE()

                is_Dirty = False
                Me.Close()
            Else
                MsgBox("tactic name cannot be empty")
            End If
        Else
            MsgBox("Did not indicate tactic type.")
        End If

    End Sub

End Class
