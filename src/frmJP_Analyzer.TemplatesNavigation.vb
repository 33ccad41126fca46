' Handles navigation and template actions on the outlet analysis form: jumping from a grid row to
' the matching input control, stepping to the previous OUTL record, opening companion forms for
' the current outlet, and saving or loading OUTL_TEMPLATE rows. Controls are matched to database
' columns through their Tag text, with a leading "#" (and, when loading, "%") stripped before
' comparing. The state shared between handlers is myOutlID plus the dt/dr pair: the
' previous-record handler replaces them before calling Fill_Form and then Set_Error_Mesages, and
' the grid handler reads dr. SQL is built as text, with SqlText escaping template names placed
' inside quotes.
Option Explicit On

Imports System.ComponentModel
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.Windows.Forms

Partial Public Class frmJP_Analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Escapes a value for use inside a quoted SQL literal by putting a backslash before each
    ''' backslash, single quote and double quote. Backslashes are doubled first so the escapes added
    ''' afterwards are not doubled again; for example a\b'c becomes a\\b\'c.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        Dim text As String = CStr(value)
        ' A null conversion result gives an empty string, so the Replace chain never runs on
        ' Nothing.
        If text Is Nothing Then Return ""
        Return text.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function

    ''' <summary>
    ''' On a double-click in the first grid column, takes the field name from column 1 of that row
    ''' and brings its input control into view by selecting its tab page and focusing it.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        If e.ColumnIndex = 0 Then
            Dim myFld As String
            ' Header clicks report RowIndex -1 and are ignored.
            If e.RowIndex > -1 Then
                ' Every tab page is searched and the loops do not stop at a match, so when several
                ' controls carry the same field name the last one visited keeps the selection and
                ' focus.
                For i As Integer = 0 To TabControl1.TabPages.Count - 1
                    For Each cntl In TabControl1.TabPages(i).Controls
                        Select Case TypeName(cntl)
                            Case "GroupBox"
                                ' Only one level of nesting is examined: the direct children of a
                                ' GroupBox.
                                For Each sobj In cntl.Controls
                                    'process each control in side here
                                    If Strings.Left(sobj.Tag, 1) = "#" Then
                                        ' A leading "#" in the Tag is dropped, so a control tagged
                                        ' "#OUTL_ID" compares as OUTL_ID.
                                        myFld = Strings.Right(sobj.Tag, Len(sobj.Tag) - 1)
                                    Else
                                        myFld = sobj.Tag
                                    End If
                                    If myFld = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                        TabControl1.SelectedIndex = i
                                        sobj.Focus()
                                    End If
                                Next
                            Case Else
                                If Strings.Left(cntl.Tag, 1) = "#" Then
                                    Debug.Print(NZ(dr((Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)).ToString), 0))
                                    myFld = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                                Else
                                    myFld = cntl.Tag
                                End If
                                If myFld = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = i
                                    cntl.Focus()
                                End If
                        End Select
                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves to the outlet with the largest OUTL_ID below the current one; at the lowest ID the
    ''' query returns no rows and the handler exits with nothing changed.
    ''' </summary>
    Private Sub butDORVANEXPrevious_Click(sender As Object, e As EventArgs) Handles butDORVANEXPrevious.Click

        Dim dt_outl As DataTable = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " & myOutlID.ToString & " order by " & "OUTL_ID desc limit 1 ;")
        If dt_outl.Rows.Count > 0 Then
            myOutlID = dt_outl.Rows(0)("OUTL_ID")
            ' A coordinate that cannot be parsed only shows its message; the record is still
            ' loaded below, so the map can stay at its old position while the form shows the new
            ' outlet.
            Try
                myDORVANEXMap.Position = New PointLatLng(Double.Parse(dt_outl.Rows(0)("LATY_NUM")), Double.Parse(dt_outl.Rows(0)("LONX_NUM")))
                myDORVANEXMap.Refresh()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Exit Sub
        End If
        ' dt and dr are replaced before Fill_Form and Set_Error_Mesages are called, in that order,
        ' so any use of dr in them sees the newly fetched row.
        Me.Text = "STORE ATRIBUTES - " & myOutlID.ToString
        dt = dt_outl
        dr = dt.Rows(0)
        Call Fill_Form()
        Call Set_Error_Mesages()
    End Sub
    ''' <summary>
    ''' Opens the one-page report form for the current outlet; iniID and set_is_Historic are both
    ''' called before Show.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        'add OnePAAGER
        Dim myID As Integer = myOutlID.ToString
        Dim resFrm As New frmOnePAGER_JP
        resFrm.iniID(myID)
        resFrm.set_is_Historic()
        resFrm.Show()
    End Sub

    ''' <summary>
    ''' Opens the map form at the current outlet's coordinates, fetched with two separate
    ''' single-column queries; Rows(0) expects the outlet row to exist. The third argument is passed
    ''' as 0.
    ''' </summary>
    Private Sub TS_BTN_MAP_Click(sender As Object, e As EventArgs) Handles TS_BTN_MAP.Click
        Dim resFrm As New frm_Leaflet
        resFrm.ini_(BD.QueryView("Select LATY_NUM FROM OUTL Where OUTL_ID=" & myOutlID.ToString).Rows(0)(0),
                         BD.QueryView("Select LONX_NUM FROM OUTL Where OUTL_ID=" & myOutlID.ToString).Rows(0)(0),
                         0)
        resFrm.Show()
    End Sub

    ''' <summary>
    ''' Saves the form's current values as a named template: confirm, ask for a name, deal with an
    ''' existing template of that name, insert the row, then fill it with one UPDATE per tab page.
    ''' </summary>
    Private Sub TSB_TEMPLATE_Click(sender As Object, e As EventArgs) Handles TSB_TEMPLATE.Click
        If MessageBox.Show(Me, "Are you sure you want create a new Template?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Dim message, title, defaultValue As String
            message = "Enter template Name"
            title = "Create a New Template"
            defaultValue = "NewName"

            Dim tmpName = InputBox(message, title, defaultValue)
            ' InputBox returns an empty string both for a blank name and for Cancel, so either one
            ' ends the operation.
            If tmpName = "" Then
                MsgBox("Template creation was not completed.")
                Exit Sub
            End If
            ' An existing template with the same name is deleted only if the user agrees to
            ' replace it; declining leaves it untouched and stops.
            If BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & SqlText(tmpName) & "'").Rows.Count > 0 Then
                If MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & SqlText(tmpName) & "'")
                Else
                    MsgBox("Template creation was not completed.")
                    Exit Sub
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            ' Only the name is inserted here; the other columns are set by the UPDATE statements
            ' that follow, each filtered on this name.
            Dim strSQL As String = "replace into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & SqlText(tmpName) & "');"
            BD.QueryInsert(strSQL)
            Dim strUpdt As String = ""

            For i As Integer = 0 To TabControl1.TabPages.Count - 1
                ' Each tab page produces its own UPDATE, so the values of one page are written
                ' separately from the others.
                strUpdt = "Update OUTL_TEMPLATE Set "
                For Each cntl In TabControl1.TabPages(i).Controls
                    ' Controls tagged with the outlet ID or coordinates are left out, so a
                    ' template carries no location identity. The test is made on the page's direct
                    ' controls; the children of a GroupBox all go to setData.
                    If cntl.Tag <> "#OUTL_ID" And cntl.Tag <> "#LATY_NUM" And cntl.Tag <> "#LONX_NUM" Then
                        Select Case TypeName(cntl)
                            Case "GroupBox"
                                For Each sobj In cntl.Controls
                                    'process each control in side here
                                    setData(strUpdt, sobj)
                                Next
                            Case Else
                                'process each control in side here
                                setData(strUpdt, cntl)
                        End Select
                    End If
                Next
                ' Drops the last two characters of the built text so the SET list does not end
                ' with the separator after its final assignment.
                strUpdt = strUpdt.Substring(0, strUpdt.Length - 2)
                ' The name is quoted with double quotes here; SqlText also escapes double quotes,
                ' so a name containing one stays inside the literal.
                strUpdt = strUpdt & " Where Plantilla_NAME=""" & SqlText(tmpName) & """;"
                BD.QueryUpdate(strUpdt)
            Next
            Me.Cursor = Cursors.Default
            MsgBox("Template has been created.")
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, copies a saved template into the form's controls: the template row is
    ''' fetched by the combo box text, and each eligible column is written to the control whose Tag
    ''' names it.
    ''' </summary>
    Private Sub cbo_Templates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Templates.SelectedIndexChanged
        Dim myDT As DataTable
        Dim myDR As DataRow
        Dim myFieldName As String

        If MessageBox.Show(Me, "Are you sure you want to LOAD a new Template into this tactic?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Me.Cursor = Cursors.WaitCursor

            myDT = New DataTable
            myFieldName = ""
            Dim strSQL = "SELECT * from OUTL_TEMPLATE Where PLantilla_Name=""" & SqlText(cbo_Templates.Text) & """;"
            myDT = BD.queryDataTable(strSQL)

            ' Only the first row of the result is used.
            myDR = myDT.Rows(0)
            For Each myColumns As DataColumn In myDT.Columns
                ' Identity, coordinates, the template name, tactic ID and the address, traffic,
                ' barrier, lane and access columns are skipped, so site-specific data on the form
                ' is kept while the other matched fields are overwritten.
                If myColumns.ColumnName <> "OUTL_ID" And
                    myColumns.ColumnName <> "LONX_NUM" And
                    myColumns.ColumnName <> "LATY_NUM" And
                    myColumns.ColumnName.ToUpper <> "PLANTILLA_NAME" And
                    myColumns.ColumnName.ToUpper <> "ADDRESS1_TRAFFIC" And
                    myColumns.ColumnName.ToUpper <> "ADDRESS2_TRAFFIC" And
                    myColumns.ColumnName.ToUpper <> "DSL_ADR1_AADT_TRAFF" And
                    myColumns.ColumnName.ToUpper <> "DSL_ADR2_AADT_TRAFF" And
                    myColumns.ColumnName.ToUpper <> "CNG_ADDR1_TRAFF" And
                    myColumns.ColumnName.ToUpper <> "CNG_ADDR2_TRAFF" And
                    myColumns.ColumnName.ToUpper <> "ADDRESS1_BARRIER" And
                    myColumns.ColumnName.ToUpper <> "ADDRESS2_BARRIER" And
                    myColumns.ColumnName.ToUpper <> "ADDRESS1_THRU_LANES" And
                    myColumns.ColumnName.ToUpper <> "ADDRESS2_THRU_LANES" And
                    myColumns.ColumnName.ToUpper <> "ACCESS_2_PRIMARY_ST" And
                    myColumns.ColumnName.ToUpper <> "ACCESS_TO_3RD_STREET" And
                    myColumns.ColumnName.ToUpper <> "ADDRESS" And
                    myColumns.ColumnName.ToUpper <> "TACTIC_ID" Then
                    For i As Integer = 0 To TabControl1.TabPages.Count - 1
                        For Each ctl As Object In TabControl1.TabPages(i).Controls
                            Select Case TypeName(ctl)
                                Case "GroupBox"
                                    For Each sobj In ctl.Controls
                                        If TypeName(sobj) <> "Label" Then
                                            'process each control in side here
                                            If Strings.Left(sobj.Tag, 1) = "#" Or Strings.Left(sobj.Tag, 1) = "%" Then
                                                myFieldName = Strings.Right(sobj.Tag, Len(sobj.Tag) - 1)
                                            Else
                                                myFieldName = sobj.Tag
                                            End If
                                            ' A missing Tag falls through with no action, and an
                                            ' empty Tag skips to the next control.
                                            If myFieldName Is Nothing Then
                                            ElseIf myFieldName = "" Then
                                                Continue For
                                            Else
                                                If myColumns.ColumnName.ToString.ToUpper = myFieldName.ToString.ToUpper Then
                                                    getDataTemplate(sobj, myDR)
                                                    ' Exit For leaves only the GroupBox's child loop, so
                                                    ' the search goes on with the page's next control
                                                    ' and the remaining pages.
                                                    Exit For
                                                End If
                                            End If
                                        End If
                                    Next
                                Case Else
                                    If TypeName(ctl) <> "Label" Then 'process each control in side here
                                        If Strings.Left(ctl.Tag, 1) = "#" Or Strings.Left(ctl.Tag, 1) = "%" Then
                                            myFieldName = Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)
                                        Else
                                            myFieldName = ctl.Tag
                                        End If
                                        If myFieldName Is Nothing Then
                                        ElseIf myFieldName = "" Then
                                            Continue For
                                        Else
                                            If myColumns.ColumnName.ToString.ToUpper = myFieldName.ToString.ToUpper Then
                                                getDataTemplate(ctl, myDR)
                                                ' Here Exit For leaves the page's control loop, so
                                                ' the rest of that page is skipped and the search
                                                ' resumes on the next tab page.
                                                Exit For
                                            End If
                                        End If
                                    End If
                            End Select
                        Next
                    Next
                End If
            Next
            Me.Cursor = Cursors.Default
            MsgBox("Template has been loaded.")
        End If
    End Sub
End Class
