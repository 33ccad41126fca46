' Edits one template, meaning its name, tactic flags and area, together with a grid of
' TEMPLATE_ALTER rows that each hold a field, a specific value and a rule. The caller passes
' values in through CargarDatos before the form loads, and the title prefix ("Insert", "Copy",
' "View") selects the mode. Load reads the alteration rows for templateID. Save writes TEMPLATES
' and then rebuilds that template's alteration rows from the grid. templateID is the shared state:
' 0 inserts, -1 inserts a copy, and any other value updates that row.
Imports System.ComponentModel

Public Class FrmEntTemplates

    ''' <summary>
    ''' Grid handed in by the caller through CargarDatos and passed to assemblyGridPredefinida
    ''' during Load.
    ''' </summary>
    Private grilla As New DataGridView
    ''' <summary>
    ''' Filled with every template only in View mode and bound to GeneralBindingSource.
    ''' </summary>
    Private dtsTipUsu As New dtsTemplates.TemplatesDataTable
    ''' <summary>
    ''' 0 means a new template and -1 means a copy, and Save inserts in both cases; any other value
    ''' is the TEMPLATES row to update.
    ''' </summary>
    Dim templateID As Integer
    ''' <summary>
    ''' Data source of dgvAccess; picking an entry in ComboBox1 appends rows here.
    ''' </summary>
    Dim tabla As DataTable
    ''' <summary>
    ''' Rebuilds the typed table from TEMPLATES and reads each column by its position, 0 to 4, so
    ''' the query's column order must match those indexes.
    ''' </summary>
    Sub mostrarTodosTemplates(ByRef dtsTipUsu As dtsTemplates.TemplatesDataTable)

        Dim sql As String = "Select * From TEMPLATES"
        Dim tablaTemp As New DataTable
        tablaTemp = BD.QueryView(sql)
        dtsTipUsu.Clear()


        Dim i As Integer
        ' i starts at 0 by default, so every row is copied.
        While i < tablaTemp.Rows.Count
            Dim dtsRow As dtsTemplates.TemplatesRow = dtsTipUsu.NewTemplatesRow

            dtsRow.Template_ID = tablaTemp.Rows(i)(0)
            dtsRow.Template_Name = tablaTemp.Rows(i)(1)
            dtsRow.New_tactica = tablaTemp.Rows(i)(2)
            dtsRow.For_Tactics = NZ(tablaTemp.Rows(i)(3), True)
            dtsRow.Area_RO = NZ(tablaTemp.Rows(i)(4), "")

            dtsTipUsu.AddTemplatesRow(dtsRow)
            dtsRow = Nothing

            i = i + 1
        End While

    End Sub

    ''' <summary>
    ''' Must run before Load, because Load reads templateID and grilla. The title needs at least six
    ''' characters for the Substring calls.
    ''' </summary>
    Public Sub CargarDatos(pos As Integer, ByVal gri As DataGridView, ByVal id As Integer, ByVal name As String, ByVal New_tactica As Boolean, For_Tactics As Boolean, Area_RO As String)
        If Me.Text.Substring(0, 6) <> "Insert" Then
            templateID = id
        End If

        ' Changing this label fires its TextChanged handler, which sets templateID from the label
        ' and reloads the grid. That is why the Insert reset below must come after this line.
        lblTypeUserID.Text = id
        If Me.Text.Substring(0, 6) = "Insert" Then
            templateID = 0
        End If
        txtDescription.Text = name
        chbNew.Checked = New_tactica
        grilla = gri
        ' Restored as the binding position when the form opens in View mode.
        Posicion = pos
        If For_Tactics = True Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If
        cboArea_RO.Text = Area_RO

    End Sub

    Private Sub FrmEntTemplates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The second column shows the label in the current Language column, or in english when
        ' that column is empty.
        Utilities.FillComboBox(ComboBox1, BD.QueryView("select nameID,  if(" & Language & " = '',english," & Language & ") from OUTL_LABEL order by " & Language), True, "")

        ' In Insert mode templateID is 0 here, so the query asks for alteration rows with
        ' template_id 0.
        tabla = BD.QueryView("select * from TEMPLATE_ALTER where template_id=" & templateID)
        dgvAccess.DataSource = tabla

        ' Column 0 is hidden; columns 1 to 3 hold the field, value and rule that Save reads by
        ' index.
        dgvAccess.Columns(0).Visible = False
        dgvAccess.Columns(1).HeaderText = "field"
        dgvAccess.Columns(2).HeaderText = "  SpecificValue"
        dgvAccess.Columns(3).HeaderText = "  Rule"

        ' For Copy the source template's rows have already been loaded, so setting -1 makes Save
        ' create a new template and insert these rows under it.
        If Me.Text.Substring(0, 4) = "Copy" Then
            templateID = -1
        End If
        ModifyBindingNavigator()
        ' The column indexes up to 6 assume TEMPLATE_ALTER returns at least seven columns.
        If Me.Text.Substring(0, 4) = "View" Then
            dgvAccess.Columns(2).ReadOnly = True
            dgvAccess.Columns(3).ReadOnly = True
            dgvAccess.Columns(4).ReadOnly = True
            dgvAccess.Columns(5).ReadOnly = True
            dgvAccess.Columns(6).ReadOnly = True

            mostrarTodosTemplates(dtsTipUsu)
            GeneralBindingSource.DataSource = dtsTipUsu
            GeneralBindingSource.Position = Posicion
        End If

        assemblyGridPredefinida(grilla, dgvAccess)


        dgvAccess.AllowUserToAddRows = True
        dgvAccess.AllowUserToDeleteRows = True
    End Sub

    ''' <summary>
    ''' Runs whenever the label text changes, including the change made from CargarDatos.
    ''' </summary>
    Private Sub lblTypeUserID_TextChanged(sender As Object, e As EventArgs) Handles lblTypeUserID.TextChanged
        templateID = lblTypeUserID.Text
        tabla = BD.QueryView("select * from TEMPLATE_ALTER where template_id=" & templateID)
        dgvAccess.DataSource = tabla
    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes so the text can sit inside a quoted SQL literal.
    ''' </summary>
    Private Function EscapeSql(ByVal value As String) As String
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    Public Overrides Sub Save()

        Dim i As Integer
        ' Moving the current cell through every row commits any pending cell edit before the
        ' values are read. The line after this loop needs at least one row.
        ' Under Mono a current cell on the new-entry row adds a blank table row: that row is skipped.
        While i < dgvAccess.RowCount - 1
            dgvAccess.CurrentCell = dgvAccess.Rows(i).Cells(1)
            i = i + 1
        End While
        If Not dgvAccess.Rows(0).IsNewRow Then dgvAccess.CurrentCell = dgvAccess.Rows(0).Cells(1)

        Try
            If txtDescription.Text.Length = 0 Then
                MsgBox("you need to fill the name")
                Exit Sub
            End If

            ' The name check excludes the template being edited, so saving it again under its own
            ' name passes.
            If NZ(BD.QueryView("select count(*) from TEMPLATES where Template_Name = '" & EscapeSql(txtDescription.Text) & "' and      template_id <> " & templateID).Rows(0)(0), 0) > 0 Then
                MsgBox("this name is already created. You can not duplicate the name")
                Exit Sub
            End If

            i = 0
            ' RowCount - 1 skips the grid's new-entry row: with 3 filled rows RowCount is 4, and i
            ' runs from 0 to 2.
            While i < dgvAccess.RowCount - 1
                If dgvAccess.Rows(i).Cells(1).Value.ToString.Length = 0 Then
                    MsgBox("you can't leave the field empty")
                    Exit Sub
                End If
                i = i + 1
            End While

            i = 0
            If templateID = 0 Then
                ' The checkbox and radio Booleans are concatenated as their text form, True or
                ' False.
                BD.QueryUpdate("insert into TEMPLATES (Template_Name, New_tactica,For_Tactics,Area_RO) values('" & EscapeSql(txtDescription.Text) & "', " & chbNew.Checked & ", " & RadioButton1.Checked & ",'" & EscapeSql(cboArea_RO.Text) & "')")
                ' The new template's ID is taken as the highest template_id with this name right
                ' after the insert.
                templateID = BD.QueryView("select max(template_id) from TEMPLATES where Template_Name = '" & EscapeSql(txtDescription.Text) & "'").Rows(0)(0)
                ' After this, templateID holds the new ID, so the next Save on this form takes the
                ' update branch.
                Me.Text = "Save Template"
            ElseIf templateID = -1 Then
                BD.QueryUpdate("insert into TEMPLATES (Template_Name, New_tactica,For_Tactics,Area_RO) values('" & EscapeSql(txtDescription.Text) & "', " & chbNew.Checked & ", " & RadioButton1.Checked & ",'" & EscapeSql(cboArea_RO.Text) & "')")
                templateID = BD.QueryView("select max(template_id) from TEMPLATES where Template_Name = '" & EscapeSql(txtDescription.Text) & "'").Rows(0)(0)

                Me.Text = "Save Template"
            Else

                ' An update deletes every alteration row for the template, and the loop below
                ' inserts them again from the grid.
                BD.QueryUpdate("update TEMPLATES set Template_Name='" & EscapeSql(txtDescription.Text) & "', New_tactica=" & chbNew.Checked & ",For_Tactics= " & RadioButton1.Checked & ",Area_RO='" & EscapeSql(cboArea_RO.Text) & "' where template_id=" & templateID)
                BD.QueryDelete("delete from TEMPLATE_ALTER where template_id= " & templateID)
            End If
            While i < dgvAccess.RowCount - 1
                Dim SpecificValue As String
                ' An empty cell is stored as SQL NULL rather than as an empty string.
                If dgvAccess.Rows(i).Cells(2).Value.ToString.Length = 0 Then
                    SpecificValue = " NULL "
                Else
                    SpecificValue = "'" & EscapeSql(dgvAccess.Rows(i).Cells(2).Value.ToString) & "'"
                End If
                Dim Rule As String
                If dgvAccess.Rows(i).Cells(3).Value.ToString.Length = 0 Then
                    Rule = " NULL "
                Else
                    Rule = "'" & EscapeSql(dgvAccess.Rows(i).Cells(3).Value.ToString) & "'"
                End If

                ' Empty fields were already rejected before anything was stored.
                If dgvAccess.Rows(i).Cells(1).Value.ToString.Length = 0 Then

                    MsgBox("you can't leave the field empty")
                    Exit Sub
                End If

                BD.QueryUpdate("insert into TEMPLATE_ALTER(Template_ID, field, SpecificValue,Rule) values (" & templateID & ",'" & EscapeSql(dgvAccess.Rows(i).Cells(1).Value.ToString) & "', " & SpecificValue & ", " & Rule & ")")

                'enter text, specific value and rule
                i = i + 1
            End While

            MsgBox("Data saved.")

        Catch ex As Exception
            ' Errors from any step are only shown here, and statements that already ran stay in
            ' effect.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ComboBox1_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedValueChanged
        'Se adiciono Private Sub ComboBox1_SelectedValueChanged para hacer el cambio de opcion en el combo y llenar 
        'automaticamente el campo respectivo por la opcion seleccionada
        Try
            ' A DataRowView appears while the combo is being bound, before a real value is
            ' selected.
            If TypeOf ComboBox1.SelectedValue Is DataRowView Then
                Exit Sub
            End If

            Clipboard.SetText(ComboBox1.SelectedValue)
            ' For example, "OUTL.Region" becomes "Region" in the field column.
            Dim strcampos As String = ComboBox1.SelectedValue.ToString.Replace("OUTL.", "")

            If Not tabla Is Nothing Then
                ' Only the field column is set; the value and rule cells are left empty, so Save
                ' writes them as NULL.
                Dim nr As Data.DataRow = tabla.NewRow()
                nr(1) = strcampos
                dgvAccess.AllowUserToAddRows = False ' Mono: a first row added to the empty table moves the grid onto its new-entry row, which hides the added row
                tabla.Rows.Add(nr)
                dgvAccess.AllowUserToAddRows = True
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The state of RadioButton1 is what Save stores as For_Tactics; its Checked value shows either
    ''' the New Tactic checkbox or the Area RO combo.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            Me.Label2.Visible = True
            Me.Label2.Text = "New Tactic"
            cboArea_RO.Visible = False
            chbNew.Visible = True
        Else

            Me.Label2.Text = "Area RO"
            cboArea_RO.Visible = True
            chbNew.Visible = False
        End If
    End Sub

End Class
