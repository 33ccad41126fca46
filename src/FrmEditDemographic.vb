''' <summary>
''' A Windows form that shows, creates, edits or deletes one demographic row in table D, keyed by
''' the ID held in _DMD_ID. Callers choose a mode before showing it: setLatLon for a new record at a
''' map point, editDMD or Create_New_DMD_AREA for an existing ID, or Create_TAC_DMD for a tactic
''' record. Load fills the type combo, sets button visibility by mode, copies the row into the text
''' boxes and translates captions. Save inserts or updates depending on edit and Is_tactic, and
''' getDMD_ID lets the caller read the ID that was used once the form closes.
''' </summary>
Public Class FrmEditDemographic
    ''' <summary>
    ''' Set only by setLatLon and written to LATY_NUM/LONX_NUM on insert; in the other modes they
    ''' keep the Single default of 0.
    ''' </summary>
    Dim lat As Single
    Dim lon As Single
    ''' <summary>
    ''' True sends Save down the update path and, for DORVANEX users, picks the close-button branch
    ''' in Load.
    ''' </summary>
    Dim edit As Boolean
    Private _DMD_ID As String

    Dim Is_tactic As Boolean = False

    ''' <summary>
    ''' Prepares a new record, so edit is False and Save inserts, taking the ID from txtID or the
    ''' next numeric ID.
    ''' </summary>
    Public Sub setLatLon(lat1 As Single, lon1 As Single)
        lat = lat1
        lon = lon1
        edit = False
    End Sub

    Public Sub editDMD(ID As String)
        edit = True
        _DMD_ID = ID
    End Sub

    Public Sub Create_New_DMD_AREA(ByVal ID As String)
        edit = True
        Is_tactic = False
        _DMD_ID = ID
    End Sub

    ''' <summary>
    ''' The new ID is one more than the largest all-digit DMD_ID, so IDs "7", "12" and "A3" give 13,
    ''' since the REGEXP drops "A3".
    ''' </summary>
    Public Sub Create_TAC_DMD(DMD_TAC As Boolean)
        edit = True
        Is_tactic = True
        _DMD_ID = Class1.NZ(BD.QueryView("Select MAX(CAST(DMD_ID AS UNSIGNED)) From D where dmd_id REGEXP '^[0-9]+$'").Rows(0).Item(0), 0) + 1
    End Sub

    Public Function getDMD_ID() As String
        Return _DMD_ID
    End Function

    ''' <summary>
    ''' Escapes quotes so the text can sit inside a single-quoted SQL literal; Nothing becomes an
    ''' empty string.
    ''' </summary>
    Private Function Esc(value As String) As String
        If value Is Nothing Then Return ""
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Returns the text unchanged when IsNumeric accepts it; otherwise the FormatException aborts
    ''' the statement being built.
    ''' </summary>
    Private Function Num(value As String) As String
        If IsNumeric(value) Then Return value
        Throw New FormatException("Invalid number: " & value)
    End Function

    Private Sub frmNewDemographic_Load(sender As Object, e As EventArgs) Handles Me.Load
        Utilities.FillComboBox(ComboDORVANEX1, BD.QueryView("select BASE_CODE ,if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") from LK where LK_GRP_NAME like 'TYPE_OF_D' order by BASE_CODE"), False, "")

        Me.CenterToParent()

        ' Editing as a DORVANEX user shows Close, and Save only while a tactic is active;
        ' otherwise txtID is prefilled from Polygon_Enter_id, with "-2" appended if that ID
        ' already exists, so a taken "45" becomes "45-2".
        If edit And Utilities.ApplicationEmpresaUser = "DORVANEX" Then
            Me.Close_Btn.Visible = True
            If Utilities.Active_TACTIC_ID > 0 Then
                Me.Save_btn.Visible = True
            End If
        Else
            If Is_tactic = True Then
                'Change for Tactic Demos
                Me.Close_Btn.Visible = False
                Me.Save_btn.Visible = False
            Else
                Me.Close_Btn.Visible = False
                Me.Delete_Btn.Visible = False
                Me.Save_btn.Visible = False
            End If

            txtID.ReadOnly = False
            txtID.Enabled = True
            If BD.QueryView("select count(*) from D where dmd_id = '" & Esc(Utilities.Polygon_Enter_id) & "'").Rows(0)(0) = 0 Then
                Me.txtID.Text = Utilities.Polygon_Enter_id
            Else
                Me.txtID.Text = Utilities.Polygon_Enter_id & "-2"
            End If
        End If
        ' When no row matches, the method returns here, so the caption translation below is
        ' skipped.
        Dim d As DataTable = BD.QueryView("select * from D where DMD_ID='" & Esc(_DMD_ID) & "'")

        If d.Rows.Count = 0 Then
            MsgBox("D not found")
            Return
        End If

        ' When a row is found, this overwrites the txtID prefill set above.
        Me.txtID.Text = Class1.NZ(d.Rows(0)("DMD_ID"), 0)
        Me.txtDMD_TXT.Text = Class1.NZ(d.Rows(0)("DMD_TXT"), "")
        Me.txtMED_HH_INC_AMT.Text = Class1.NZ(d.Rows(0)("MED_HH_INC_AMT"), 0)
        Me.txtHSEHLD_CNT.Text = Class1.NZ(d.Rows(0)("HSEHLD_CNT"), 0)
        Me.txtPOPULATION_CNT.Text = d.Rows(0)("POPULATION_CNT").ToString()
        Me.txtAUTO_CNT.Text = Class1.NZ(d.Rows(0)("AUTO_CNT"), 0)
        ' The stored TYPE_OF_D is used directly as the combo index, and Save writes SelectedIndex
        ' back, so the column holds a list position, not a BASE_CODE.
        Me.ComboDORVANEX1.SelectedIndex = Class1.NZ(d.Rows(0)("TYPE_OF_D"), 0)

        ' These columns are read inside a Try so a missing column leaves the box blank instead of
        ' ending Load.
        Try
            Me.txtDepto.Text = Class1.NZ(d.Rows(0)("Departamento"), "")
        Catch ex As Exception

        End Try

        Try
            Me.txtMuni.Text = Class1.NZ(d.Rows(0)("Municipio"), "")
        Catch ex As Exception

        End Try

        ' Only Labels, Buttons and CheckBoxes at the top level or directly inside a GroupBox are
        ' translated; deeper nesting is not visited.
        For Each c As Object In Me.Controls
            If TypeName(c) = "GroupBox" Then
                For Each c1 As Object In c.Controls
                    If TypeName(c1) = "Label" Or TypeName(c1) = "Button" Or TypeName(c1) = "CheckBox" Then
                        Try
                            c1.Text = Utilities.Translated_Str(c1.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try

                    End If
                Next
            Else
                If TypeName(c) = "Label" Or TypeName(c) = "Button" Or TypeName(c) = "CheckBox" Then
                    Try
                        c.Text = Utilities.Translated_Str(c.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If

        Next
        Me.Text = Utilities.Translated_Str(Me.Text)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Close_Btn.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Butsave_Click(sender As Object, e As EventArgs) Handles Save_btn.Click
        If Is_tactic Then

            ' Coordinates are formatted with the invariant culture so the decimal separator is
            ' always ".", giving 4.5 rather than "4,5" inside the SQL.
            BD.QueryInsert("Insert Into D (DMD_TXT, MED_HH_INC_AMT, HSEHLD_CNT, Municipio,Departamento, TYPE_OF_D, POPULATION_CNT, AUTO_CNT, DMD_ID, TACTIC_ID, LATY_NUM, LONX_NUM) Values( '" & Esc(Me.txtDMD_TXT.Text) & "'," & Num(Me.txtMED_HH_INC_AMT.Text) & ", " & Num(Me.txtHSEHLD_CNT.Text) & ", '" & Esc(Me.txtMuni.Text) & "', '" & Esc(Me.txtDepto.Text) & "',  " & Me.ComboDORVANEX1.SelectedIndex & ",  " & Num(Me.txtPOPULATION_CNT.Text) & ",  " & Num(Me.txtAUTO_CNT.Text) & ", '" & Esc(_DMD_ID) & "', " & Utilities.Active_TACTIC_ID & ", " & lat.ToString(Global.System.Globalization.CultureInfo.InvariantCulture) & ", " & lon.ToString(Global.System.Globalization.CultureInfo.InvariantCulture) & ")")
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Try
                ' Blank or whitespace-only boxes become 0 so Num accepts them.
                If Me.txtPOPULATION_CNT.Text.Trim.Length = 0 Then Me.txtPOPULATION_CNT.Text = 0
                If Me.txtHSEHLD_CNT.Text.Trim.Length = 0 Then Me.txtHSEHLD_CNT.Text = 0
                If Me.txtMED_HH_INC_AMT.Text.Trim.Length = 0 Then Me.txtMED_HH_INC_AMT.Text = 0
                If Me.txtAUTO_CNT.Text.Trim.Length = 0 Then Me.txtAUTO_CNT.Text = 0
                ' Edit mode rewrites every field except the ID of the existing row.
                If edit Then
                    BD.QueryUpdate("update D Set DMD_TXT='" & Esc(txtDMD_TXT.Text) & "',MED_HH_INC_AMT = " & Num(txtMED_HH_INC_AMT.Text) & ",HSEHLD_CNT = " & Num(txtHSEHLD_CNT.Text) & ",Municipio = '" & Esc(txtMuni.Text) & "',Departamento = '" & Esc(txtDepto.Text) & "',TYPE_OF_D = " & ComboDORVANEX1.SelectedIndex & ",POPULATION_CNT = " & Num(txtPOPULATION_CNT.Text) & ",AUTO_CNT = " & Num(txtAUTO_CNT.Text) & " where DMD_ID='" & Esc(_DMD_ID) & "'")
                Else

                    ' A blank ID gets the next numeric ID, which is also shown in the box; a typed
                    ' ID is used as entered.
                    If txtID.Text = "" Then
                        _DMD_ID = Class1.NZ(BD.QueryView("select max(CAST(DMD_ID AS UNSIGNED)) from D where dmd_id REGEXP '^[0-9]+$'").Rows(0)(0), 0) + 1
                        txtID.Text = _DMD_ID
                    Else
                        _DMD_ID = txtID.Text
                    End If

                    Dim q As String = "insert into D(DMD_ID,DMD_TXT, lonx_num,Laty_num,MED_HH_INC_AMT,HSEHLD_CNT,POPULATION_CNT,AUTO_CNT, departamento, municipio,TYPE_OF_D) values ('" & Esc(_DMD_ID) & "', '" & Esc(Me.txtDMD_TXT.Text) & "'," & lon.ToString(Global.System.Globalization.CultureInfo.InvariantCulture) & "," & lat.ToString(Global.System.Globalization.CultureInfo.InvariantCulture) & "," & Num(txtMED_HH_INC_AMT.Text) & "," & Num(txtHSEHLD_CNT.Text) & "," & Num(txtPOPULATION_CNT.Text) & "," & Num(txtAUTO_CNT.Text) & ",'" & Esc(txtDepto.Text) & "','" & Esc(txtMuni.Text) & "'," & ComboDORVANEX1.SelectedIndex & ")"

                    BD.QueryInsert(q)
                End If

                ' Reached only when the write returns; any exception skips this, shows its message
                ' and leaves the form open.
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Delete_Btn.Click

        ' Deletes by _DMD_ID without asking for confirmation and closes without setting
        ' DialogResult.
        BD.QueryDelete("delete from D where DMD_ID='" & Esc(_DMD_ID) & "'")
        MsgBox("Deleted!!!!")
        Me.Close()
    End Sub
End Class
