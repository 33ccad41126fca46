' Copies values between this form's tab-page controls and two MySQL tables: a new OUTL_TAC row for
' a tactic, and named rows in OUTL_TEMPLATE that can be saved and loaded again. Each control's Tag
' holds its database column name, and a leading # marks a numeric text box. Template loading also
' strips a leading %. Create_Alter_EDS walks every tab page, looks one level into group boxes, and
' builds a single INSERT from the controls it recognises. Saving a template inserts a row that
' holds only its name, then sends one UPDATE per tab page. Loading a template matches each stored
' column to the control with the same tag and passes that control to getDataTemplate.
Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools.XPMenus
Imports System.Runtime.InteropServices
Imports System.Data.Odbc

Partial Public Class frmRO_JP_Planner
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Builds the column list and the value list side by side, adding one column and one value for
    ''' each recognised control so the two lists stay aligned. It then appends the tactic type and
    ''' TACTIC_ID and closes both parentheses. Labels and other unrecognised controls add nothing.
    ''' Any exception, such as a numeric box that does not parse, is shown in a message box and no
    ''' insert runs, because the insert is the last step.
    ''' </summary>
    Private Sub Create_Alter_EDS()
        Dim n As Integer = 0
        Dim Campos As String = "insert into OUTL_TAC ("
        Dim Valores As String = " values ("
        Dim cboSys As ComboDORVANEX
        Dim cbo As ComboBox

        Try
            ' N is the same variable as n, because Visual Basic names are case-insensitive. Only
            ' group boxes that sit directly on a page are opened; controls in any other container
            ' are not walked.
            For N = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(N).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each ctrl2 As Control In cntl.Controls
                            ' This is tested before the ComboBox branch so a ComboDORVANEX stores
                            ' its SelectedValue, unquoted here, rather than its text.
                            If TypeOf ctrl2 Is ComboDORVANEX Then
                                cboSys = ctrl2
                                Campos = Campos & cboSys.Tag & ","
                                Valores = Valores & QCONTROL_JP.Isnothing(cboSys.SelectedValue, 0) & ","
                            ElseIf TypeOf ctrl2 Is ComboBox Then
                                cbo = ctrl2
                                Campos = Campos & cbo.Tag & ","
                                ' The text is escaped and wrapped in double quotes, which MySQL
                                ' reads as a string literal under its default SQL mode.
                                Valores = Valores & """" & MySqlHelper.EscapeString(cbo.Text) & ""","
                            ElseIf TypeOf ctrl2 Is TextBox Then
                                If Microsoft.VisualBasic.Left(ctrl2.Tag, 1) = "#" Then
                                    ' An empty numeric box is set to 0 on the form itself, so the
                                    ' parse below succeeds and the user then sees the 0.
                                    If ctrl2.Text.Length = 0 Then ctrl2.Text = 0
                                    ' The # prefix is dropped to get the column name: a Tag of
                                    ' #PRICE gives the column PRICE.
                                    Campos = Campos & Microsoft.VisualBasic.Right(ctrl2.Tag, Microsoft.VisualBasic.Len(ctrl2.Tag) - 1) & ","
                                    ' The text is parsed with the current culture but written with
                                    ' the invariant one, so in a culture that uses a decimal comma
                                    ' the text 3,5 is stored as 3.5.
                                    Valores = Valores & Double.Parse(ctrl2.Text.ToString).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                                Else
                                    Campos = Campos & ctrl2.Tag & ","
                                    Valores = Valores & """" & MySqlHelper.EscapeString(ctrl2.Text) & ""","
                                End If

                            ElseIf TypeOf ctrl2 Is CheckBox Then
                                myCheckbox = ctrl2
                                Campos = Campos & myCheckbox.Tag & ","
                                ' Only the fully checked state stores 1; an indeterminate box
                                ' stores 0.
                                If myCheckbox.CheckState = CheckState.Checked Then
                                    Valores = Valores & 1 & ","
                                Else
                                    Valores = Valores & 0 & ","
                                End If

                            ElseIf TypeOf ctrl2 Is RadioButton Then
                                myRadioButton = ctrl2
                                ' A radio button with an empty Tag adds neither a column nor a
                                ' value, so both lists stay aligned.
                                If myRadioButton.Tag <> "" Then
                                    Campos = Campos & myRadioButton.Tag & ","
                                    If myRadioButton.Checked = True Then
                                        Valores = Valores & 1 & ","
                                    Else
                                        Valores = Valores & 0 & ","
                                    End If
                                End If

                            End If
                        Next
                    Else
                        If TypeOf cntl Is ComboDORVANEX Then
                            cboSys = cntl
                            Campos = Campos & cboSys.Tag & ","
                            ' Outside a group box the selected value is wrapped in single quotes,
                            ' unlike in the group-box branch above.
                            Valores = Valores & "'" & QCONTROL_JP.Isnothing(cboSys.SelectedValue, 0) & "',"

                        ElseIf TypeOf cntl Is ComboBox Then
                            cbo = cntl
                            Campos = Campos & cbo.Tag & ","
                            Valores = Valores & """" & MySqlHelper.EscapeString(cbo.Text) & ""","
                        ElseIf TypeOf cntl Is TextBox Then
                            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                                If cntl.Text.Length = 0 Then cntl.Text = 0
                                Campos = Campos & Microsoft.VisualBasic.Right(cntl.Tag, Microsoft.VisualBasic.Len(cntl.Tag) - 1) & ","
                                Valores = Valores & Double.Parse(cntl.Text.ToString).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                            Else
                                Campos = Campos & cntl.Tag & ","
                                Valores = Valores & """" & MySqlHelper.EscapeString(cntl.Text) & ""","
                            End If

                        ElseIf TypeOf cntl Is CheckBox Then
                            myCheckbox = cntl
                            Campos = Campos & myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                Valores = Valores & 1 & ","
                            Else
                                Valores = Valores & 0 & ","
                            End If

                        ElseIf TypeOf cntl Is RadioButton Then
                            myRadioButton = cntl
                            If myRadioButton.Tag <> "" Then
                                Campos = Campos & myRadioButton.Tag & ","
                                If myRadioButton.Checked = True Then
                                    Valores = Valores & 1 & ","
                                Else
                                    Valores = Valores & 0 & ","
                                End If
                            End If

                        End If

                    End If
                Next
            Next

            ' Both lists still end with a comma at this point, and these two fixed columns
            ' complete them. If no control was recognised, the statement holds only these two
            ' columns.
            Campos = Campos & "Tac_Type,"
            ' The tactic type and the new id come from shared values and are inserted without
            ' quotes.
            Valores = Valores & Utilities.Tipo_de_Tactica & ","

            Campos = Campos & "TACTIC_ID)"
            Valores = Valores & Utilities.New_Tactic_id & ")"

            BD.QueryInsert(Campos & Valores)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ' myOutlID is passed in before Show, so the other form already has it when it appears.
        Entor_Gen.iniID(myOutlID)
        Entor_Gen.Show()
    End Sub

    ''' <summary>
    ''' Asks for confirmation and a name. If the name is already taken, it asks a second time before
    ''' deleting the old row. It then writes the current control values into a fresh row.
    ''' </summary>
    Private Sub TSB_TEMPLATE_Click(sender As Object, e As EventArgs) Handles TSB_TEMPLATE.Click

        Dim msg, title, defaultValue As String
        Dim myValue
        Dim Query As String
        Dim Plantilla As String

        If MessageBox.Show(Me, "Are you sure you want create a new Template?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            msg = "Enter template Name"
            title = "Create a New Template"
            defaultValue = "NewName"

            myValue = InputBox(msg, title, defaultValue)
            ' InputBox returns an empty string both for an empty entry and for Cancel, so either
            ' one ends the operation.
            If myValue = "" Then Exit Sub
            ' Validar si ya existe la plantilla a crear.
            Dim dr As DataRowCollection = BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & MySqlHelper.EscapeString(myValue) & "'").Rows
            If dr.Count > 0 Then
                If MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The old row is deleted outright, so the new template holds only the values
                    ' written below and keeps none of the old stored columns.
                    BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & MySqlHelper.EscapeString(myValue) & "'")
                Else
                    MsgBox("Template creation was not completed.")
                    Exit Sub
                End If
            End If

            Cursor = Cursors.WaitCursor

            ' After any delete, this inserts a row that holds only the name; the per-page updates
            ' below fill in its other columns.
            Query = "replace into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & MySqlHelper.EscapeString(myValue) & "');"

            BD.QueryInsert(Query)

            Plantilla = ""
            ' One UPDATE is built and sent for each tab page. If a later page throws, the template
            ' keeps only the pages saved before it.
            For N = 0 To TabControl1.TabPages.Count - 1
                Plantilla = "Update OUTL_TEMPLATE Set "
                For Each cntl In TabControl1.TabPages(N).Controls
                    ' Top-level controls with these three tags are skipped. Controls inside group
                    ' boxes go to setData without this check.
                    Select Case cntl.Tag
                        Case "#OUTL_ID", "#LATY_NUM", "#LONX_NUM"

                        Case Else
                            If TypeName(cntl) = "GroupBox" Then
                                For Each ctrl2 As Object In cntl.Controls
                                    setData(Plantilla, ctrl2)
                                Next
                            Else
                                setData(Plantilla, cntl)
                            End If
                    End Select
                Next
                ' Cuts the last two characters off the accumulated SET text before the WHERE
                ' clause is added.
                Plantilla = Plantilla.Substring(0, Plantilla.Length - 2)
                Plantilla = Plantilla & " Where Plantilla_NAME=""" & MySqlHelper.EscapeString(myValue) & """;"
                BD.QueryUpdate(Plantilla)
            Next

            Cursor = Cursors.Default

            MsgBox("Template has been created.")

        End If

    End Sub

    ''' <summary>
    ''' Runs on every selection change and asks for confirmation before overwriting the form's
    ''' values.
    ''' </summary>
    Private Sub cbo_Templates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Templates.SelectedIndexChanged

        If MessageBox.Show(Me, "Are you sure you want to LOAD a new Template into this tactic?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then


            Dim dt As New DataTable
            Dim dr As DataRow
            Dim value As String = ""
            Cursor = Cursors.WaitCursor

            dt = BD.queryDataTable("SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""" & MySqlHelper.EscapeString(cbo_Templates.Text) & """;")
            ' If no row matches, the cursor is restored and the form is left unchanged.
            If dt.Rows.Count = 0 Then Cursor = Cursors.Default : Exit Sub
            dr = dt.Rows(0)
            For Each col As DataColumn In dt.Columns
                ' Columns named here are never copied, so the form keeps its current values for
                ' them. The first three names are compared with exact case; the rest are compared
                ' in upper case.
                If col.ColumnName <> "OUTL_ID" And col.ColumnName <> "LONX_NUM" And col.ColumnName <> "LATY_NUM" And
                    col.ColumnName.ToUpper <> "PLANTILLA_NAME" And col.ColumnName.ToUpper <> "ADDRESS1_TRAFFIC" And
                    col.ColumnName.ToUpper <> "ADDRESS2_TRAFFIC" And col.ColumnName.ToUpper <> "DSL_ADR1_AADT_TRAFF" And
                    col.ColumnName.ToUpper <> "DSL_ADR2_AADT_TRAFF" And col.ColumnName.ToUpper <> "CNG_ADDR1_TRAFF" And
                    col.ColumnName.ToUpper <> "CNG_ADDR2_TRAFF" And col.ColumnName.ToUpper <> "ADDRESS1_BARRIER" And
                    col.ColumnName.ToUpper <> "ADDRESS2_BARRIER" And col.ColumnName.ToUpper <> "ADDRESS1_THRU_LANES" And
                    col.ColumnName.ToUpper <> "ADDRESS2_THRU_LANES" And col.ColumnName.ToUpper <> "ACCESS_2_PRIMARY_ST" And
                    col.ColumnName.ToUpper <> "ACCESS_TO_3RD_STREET" And col.ColumnName.ToUpper <> "ADDRESS" And
                    col.ColumnName.ToUpper <> "TACTIC_ID" Then

                    For N = 0 To TabControl1.TabPages.Count - 1

                        For Each cntl As Object In TabControl1.TabPages(N).Controls
                            If TypeName(cntl) = "GroupBox" Then
                                For Each ctrl2 As Object In cntl.Controls
                                    If TypeName(ctrl2) <> "Label" Then
                                        ' Both the # and % prefixes are stripped before the
                                        ' comparison. For example, a Tag of %RATE matches a column
                                        ' named rate, because the comparison ignores case.
                                        If Microsoft.VisualBasic.Left(CStr(ctrl2.Tag), 1) = "#" Or Microsoft.VisualBasic.Left(CStr(ctrl2.Tag), 1) = "%" Then
                                            value = Microsoft.VisualBasic.Right(CStr(ctrl2.Tag), Microsoft.VisualBasic.Len(ctrl2.Tag) - 1)
                                        Else
                                            value = ctrl2.Tag
                                        End If
                                        ' CStr of a missing Tag gives an empty string, so value
                                        ' falls back to the Tag itself, which is Nothing here, and
                                        ' the control is skipped.
                                        If value Is Nothing Then Continue For
                                        If value = "" Then Continue For
                                        If (col.ColumnName.ToString.ToUpper = value.ToString.ToUpper) Then
                                            getDataTemplate(ctrl2, dr)
                                            ' This leaves only the loop over the group box's
                                            ' controls. Other top-level controls and other pages
                                            ' are still searched for the same column.
                                            Exit For
                                        End If
                                    End If
                                Next

                            Else
                                If TypeName(cntl) <> "Label" Then
                                    If Microsoft.VisualBasic.Left(CStr(cntl.Tag), 1) = "#" Or Microsoft.VisualBasic.Left(CStr(cntl.Tag), 1) = "%" Then
                                        value = Microsoft.VisualBasic.Right(CStr(cntl.Tag), Microsoft.VisualBasic.Len(cntl.Tag) - 1)
                                    Else
                                        value = cntl.Tag
                                    End If
                                    If value Is Nothing Then Continue For
                                    If value = "" Then Continue For
                                    If (col.ColumnName.ToString.ToUpper = value.ToString.ToUpper) Then
                                        getDataTemplate(cntl, dr)
                                        ' Here Exit For leaves the loop over this page's controls,
                                        ' but the remaining tab pages are still searched.
                                        Exit For
                                    End If
                                End If

                            End If

                        Next

                    Next

                End If

            Next

            Cursor = Cursors.Default

            MsgBox("Template has been loaded.")

        End If
    End Sub

End Class
