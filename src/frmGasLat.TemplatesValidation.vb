' Adds outlet navigation, saving and loading of field templates, jumping from a grid row to its
' form field, numeric range checks, change tracking and launchers for related windows to the
' outlet form. Form controls are tied to database columns through their Tag, which may carry a
' leading "#" (or "%" when loading templates); the grid jump, template creation and template
' loading all walk the tab pages, and one level of GroupBox children, to resolve that mapping.
' Navigation replaces the shared myOutlID, dt and dr before calling Fill_Form and then
' Set_Error_Mesages. Every Validating handler defers to ValidarRango, whose result decides whether
' focus may leave the box.
Imports System.ComponentModel
Imports GMap.NET.WindowsForms
Imports ZALLALIA.StreetViewComponent
Imports Syncfusion.Windows.Forms
Imports MySql.Data.MySqlClient


Partial Public Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick

        Dim myValue As String
        ' Only a double-click in the first column of a data row acts; RowIndex -1 is the header.
        ' Column 1 of that row holds the name compared with the control tags.
        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            Dim ScopeNum As Integer
            ' The scan does not stop at a match, so if several controls carry the same tag, each
            ' gets focus in turn and the last one found on the highest tab page keeps it.
            For ScopeNum = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages(ScopeNum).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each cntl2 As Object In cntl.Controls
                            ' A leading "#" is stripped before comparing, so "#PRICE" and "PRICE"
                            ' both match a grid value of "PRICE".
                            If Strings.Left(cntl2.Tag, 1) = "#" Then
                                myValue = Strings.Right(cntl2.Tag, Len(cntl2.Tag) - 1)
                            Else
                                myValue = cntl2.Tag
                            End If

                            If myValue = DataGridView1(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = ScopeNum
                                cntl2.Focus()
                            End If
                        Next
                    Else
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            ' Writes the current record's value for this tag's column to the debug
                            ' output. It has no effect on the search.
                            Debug.Print(NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString), 0))
                            myValue = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            myValue = cntl.Tag
                        End If

                        If myValue = DataGridView1(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = ScopeNum
                            cntl.Focus()

                        End If
                    End If

                Next
            Next

        End If


    End Sub


    Private Sub butDORVANEXPrevious_Click(sender As Object, e As EventArgs) Handles butDORVANEXPrevious.Click

        Dim dt1 As DataTable

        ' Picks the nearest lower id, e.g. with myOutlID 120 and ids 100, 115 and 130 it loads
        ' 115. When nothing is lower, the form and the shared state stay unchanged.
        dt1 = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " + myOutlID.ToString + " order by OUTL_ID desc limit 1 ;")

        If dt1.Rows.Count > 0 Then
            myOutlID = dt1.Rows(0).Item("OUTL_ID")
        Else
            Exit Sub
        End If

        ' The one-row result becomes the shared table and row before Fill_Form reads them.
        ' Set_Error_Mesages runs after the form is filled.
        dt = dt1
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

    End Sub

    Private Sub butDORVANEXNext_Click(sender As Object, e As EventArgs) Handles butDORVANEXNext.Click


        Dim dt1 As DataTable

        ' Mirror of the previous button: the smallest id above the current one, so 120 moves to
        ' 130 in the same example.
        dt1 = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " + myOutlID.ToString + " order by OUTL_ID asc limit 1 ;")
        If dt1.Rows.Count > 0 Then
            myOutlID = dt1.Rows(0).Item("OUTL_ID")
        Else
            Exit Sub
        End If

        dt = dt1
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        Dim MyMessage = "Are you sure you want create a New Template?  "
        Dim MyTitle = "Creating..."
        Dim MyButtons = MessageBoxButtons.YesNo
        Dim MyIcon = MessageBoxIcon.Question
        If MessageBox.Show(Me, MyMessage, MyTitle, MyButtons, MyIcon) <> Windows.Forms.DialogResult.Yes Then
            Return
        End If


        Dim prompt, title, defaultResponse As String
        prompt = "Enter template Name"   ' Message to display in the dialog box.
        title = "Create a New Template"                              ' Text in the title bar of the dialog box.
        defaultResponse = "NewName"                     ' Default appearing in the text box.

        ' Ask the user for the template name.
        Dim TemplateName As Object = InputBox(prompt, title, defaultResponse)
        ' InputBox returns an empty string when the user cancels, so cancelling and leaving the
        ' name blank both stop here.
        If TemplateName = "" Then Return
        Dim testDT = BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & MySqlHelper.EscapeString(TemplateName) & "'")
        If testDT.Rows.Count > 0 Then

            ' Replacing means deleting the old row first, so the insert below starts from a row
            ' holding only the name.
            If MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", MyTitle, MyButtons, MyIcon) = Windows.Forms.DialogResult.Yes Then
                BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & MySqlHelper.EscapeString(TemplateName) & "'")

            Else
                MsgBox("Template creation was not completed.")
                Return
            End If

        End If

        Cursor = Cursors.WaitCursor

        ' The template row is created with just its name. The column values are filled by the
        ' per-page updates that follow, all matched on the same name.
        prompt = "Insert into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & MySqlHelper.EscapeString(TemplateName) & "');"
        BD.QueryInsert(prompt)
        'Now run all fields with Tag Property
        Dim myQuery = ""
        Dim ScopeNum As Integer
        ' One UPDATE is built and sent per tab page, so each page's fields land in the same
        ' template row through separate statements.
        For ScopeNum = 0 To TabControl1.TabPages.Count - 1
            myQuery = "Update OUTL_TEMPLATE Set "
            For Each cntl In TabControl1.TabPages(ScopeNum).Controls
                ' Id and coordinate tags, with or without "#", are kept out of templates. Only the
                ' top-level control's tag is tested, so GroupBox children reach setData without
                ' this check.
                If cntl.Tag <> "#OUTL_ID" And cntl.Tag <> "#LATY_NUM" And cntl.Tag <> "#LONX_NUM" And cntl.Tag <> "LATY_NUM" And cntl.Tag <> "LONX_NUM" Then
                    If TypeName(cntl) = "GroupBox" Then
                        For Each cntl2 As Object In cntl.Controls
                            setData(myQuery, cntl2)


                        Next
                    Else
                        setData(myQuery, cntl)
                    End If
                End If
            Next


            ' Drops the last two characters of the accumulated SET list before the WHERE clause is
            ' appended.
            myQuery = myQuery.Substring(0, myQuery.Length - 2)
            myQuery = myQuery & " Where Plantilla_NAME=""" & MySqlHelper.EscapeString(TemplateName) & """;"
            BD.QueryUpdate(myQuery)
        Next
        Cursor = Cursors.Default

        MsgBox("Template has been created.")

    End Sub

    Private Sub cbo_Templates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbo_Templates.SelectedIndexChanged

        Dim MyMessage = "Are you sure you want to LOAD a new Template into this tactic?  "
        Dim MyTitle = "Creating..."
        Dim MyButtons = MessageBoxButtons.YesNo
        Dim MyIcon = MessageBoxIcon.Question
        If MessageBox.Show(Me, MyMessage, MyTitle, MyButtons, MyIcon) <> Windows.Forms.DialogResult.Yes Then
            Return

        End If

        Cursor = Cursors.WaitCursor
        Dim tDT As New DataTable
        Dim tID As String = ""
        ' Expects a template row whose name equals the combo text. Rows(0) is read without a count
        ' check.
        tDT = BD.queryDataTable("SELECT * from OUTL_TEMPLATE where PLantilla_Name=""" & MySqlHelper.EscapeString(cbo_Templates.Text) & """;")
        Dim myTDR As DataRow = tDT.Rows(0)
        Dim ScopeNum As Integer
        For Each myDC As DataColumn In tDT.Columns
            ' Ids, coordinates, the template name, tactic id, address and the traffic, barrier,
            ' lane and street-access columns are skipped. These form fields keep their current
            ' values when a template is applied.
            If myDC.ColumnName <> "OUTL_ID" And myDC.ColumnName <> "LONX_NUM" And myDC.ColumnName <> "LATY_NUM" _
            And myDC.ColumnName.ToUpper <> "PLANTILLA_NAME" And myDC.ColumnName.ToUpper <> "ADDRESS1_TRAFFIC" _
            And myDC.ColumnName.ToUpper <> "ADDRESS2_TRAFFIC" And myDC.ColumnName.ToUpper <> "DSL_ADR1_AADT_TRAFF" _
            And myDC.ColumnName.ToUpper <> "DSL_ADR2_AADT_TRAFF" And myDC.ColumnName.ToUpper <> "CNG_ADDR1_TRAFF" _
            And myDC.ColumnName.ToUpper <> "CNG_ADDR2_TRAFF" And myDC.ColumnName.ToUpper <> "ADDRESS1_BARRIER" _
            And myDC.ColumnName.ToUpper <> "ADDRESS2_BARRIER" And myDC.ColumnName.ToUpper <> "ADDRESS1_THRU_LANES" _
            And myDC.ColumnName.ToUpper <> "ADDRESS2_THRU_LANES" And myDC.ColumnName.ToUpper <> "ACCESS_2_PRIMARY_ST" _
            And myDC.ColumnName.ToUpper <> "ACCESS_TO_3RD_STREET" And myDC.ColumnName.ToUpper <> "ADDRESS" _
            And myDC.ColumnName.ToUpper <> "TACTIC_ID" Then

                For ScopeNum = 0 To TabControl1.TabPages.Count - 1

                    For Each cntl As Object In TabControl1.TabPages(ScopeNum).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each cntl2 As Object In cntl.Controls
                                If TypeName(cntl2) <> "Label" Then
                                    ' Tags prefixed with "#" or "%" are stripped, and the match
                                    ' against the column name ignores case, so column "Price_Num"
                                    ' fills a control tagged "%PRICE_NUM".
                                    If Strings.Left(cntl2.Tag, 1) = "#" Or Strings.Left(cntl2.Tag, 1) = "%" Then
                                        tID = Strings.Right(cntl2.Tag, Len(cntl2.Tag) - 1)
                                    Else
                                        tID = cntl2.Tag
                                    End If
                                    ' Controls with no tag or an empty tag cannot correspond to a
                                    ' column and are passed over.
                                    If tID Is Nothing Then
                                        Continue For

                                    Else
                                        If tID = "" Then Continue For
                                    End If
                                    If myDC.ColumnName.ToString.ToUpper = tID.ToString.ToUpper Then
                                        getDataTemplate(cntl2, myTDR)
                                        ' Leaves only the GroupBox child loop. The search still
                                        ' continues through the rest of the page and the other
                                        ' pages.
                                        Exit For

                                    End If
                                End If
                            Next
                        Else
                            If TypeName(cntl) <> "Label" Then
                                If Strings.Left(cntl.Tag, 1) = "#" Or Strings.Left(cntl.Tag, 1) = "%" Then
                                    tID = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                                Else
                                    tID = cntl.Tag
                                End If
                                If tID Is Nothing Then
                                    Continue For

                                Else
                                    If tID = "" Then Continue For
                                End If
                                If myDC.ColumnName.ToString.ToUpper = tID.ToString.ToUpper Then
                                    getDataTemplate(cntl, myTDR)
                                    ' Leaves this page's control loop after the first direct
                                    ' match, moving on to the next tab page.
                                    Exit For

                                End If
                            End If
                        End If
                    Next
                Next ScopeNum
            End If
        Next
        Cursor = Cursors.Default

        MsgBox("Template has been loaded.")


    End Sub

    ''' <summary>
    ''' Returns the value to assign to e.Cancel, so True keeps focus in the box. Empty text is first
    ''' turned into "0". Because And binds tighter than Or, the test reads (min &lt;= value &lt;=
    ''' max) Or value = 0. With min 50 and max 250, "30" shows "Rango de 50 a 250", turns white and
    ''' is rejected, while "0" and "120" pass and take color1.
    ''' </summary>
    Function ValidarRango(ByVal text As TextBox, min As Double, max As Double, color1 As Color) As Boolean
        Try
            If text.Text.Length = 0 Then text.Text = 0
            Dim numValue As Single = Convert.ToSingle(text.Text)
            If numValue <= max And numValue >= min Or numValue = 0 Then
                text.BackColor = color1
                Return False
            Else
                text.BackColor = Color.White
                MsgBox("Valor invalido. (Rango de " & Math.Round(min, 1) & " a " & Math.Round(max, 1) & ")")
                Return True
            End If
        Catch ex As Exception
            text.Text = 0
            text.BackColor = color1
            Return True
        End Try
    End Function

    Private Sub txtOverrideAreaScore1_Validating(sender As Object, e As CancelEventArgs) Handles txtOverrideAreaScore1.Validating

        ' Override area scores accept 0 or 50 to 250 and turn light blue when valid.
        e.Cancel = ValidarRango(txtOverrideAreaScore1, 50, 250, Color.LightSkyBlue)
    End Sub
    Private Sub txtOverrideAreaScore2_Validating(sender As Object, e As CancelEventArgs) Handles txtOverrideAreaScore2.Validating
        e.Cancel = ValidarRango(txtOverrideAreaScore2, 50, 250, Color.LightSkyBlue)
    End Sub
    Private Sub txtOverrideAreaScore3__Validating(sender As Object, e As CancelEventArgs) Handles txtOverrideAreaScore3.Validating
        e.Cancel = ValidarRango(txtOverrideAreaScore3, 50, 250, Color.LightSkyBlue)
    End Sub
    Private Sub txtOverrideAreaScore4_Validating(sender As Object, e As CancelEventArgs) Handles txtOverrideAreaScore4.Validating
        e.Cancel = ValidarRango(txtOverrideAreaScore4, 50, 250, Color.LightSkyBlue)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles TA_REPORT.Click
        Dim addNew As New Entor_Gen
        addNew.iniID(myOutlID)
        addNew.Show()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click


        ' Both upper- and lower-case spellings of the photo extension are tried. Either hit opens
        ' the same viewer with the current outlet and map.
        If ExistWebPic(Photos_Dir & myOutlID.ToString & "A.JPG") Then
            Dim addNew As New MyPhotos1
            addNew.iniID(myOutlID, myDORVANEXMap)

            addNew.Show()
        ElseIf ExistWebPic(Photos_Dir & myOutlID.ToString & "A.jpg") Then
            Dim addNew As New MyPhotos1
            addNew.iniID(myOutlID, myDORVANEXMap)
            addNew.Show()
        Else
            MsgBox("No Picture available for outlet " & myOutlID)
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles butTcClear.Click
        ' Resets this section's combos to their first entry, numeric boxes to "0" and check boxes
        ' to unchecked. Once AddDirtyEvent has attached its handlers, any of these that changes a
        ' value also marks the form dirty.
        cboCSTBrand.Text = ""
        ComboBox16.SelectedIndex = 0
        txtP3_vol.Text = "0"
        TextBox55.Text = "0"
        ComboBox17.SelectedIndex = 0
        ComboBox18.SelectedIndex = 0
        ComboBox20.SelectedIndex = 0
        ComboBox19.SelectedIndex = 0
        cboPrice.SelectedIndex = 0
        ComboDORVANEX8.SelectedIndex = 0
        TextBox27.Text = "0"
        TextBox56.Text = "0"
        TextBox34.Text = "0"
        TextBox86.Text = "0"
        TextBox57.Text = "0"
        CheckBox15.Checked = False
        CheckBox19.Checked = False
        CheckBox13.Checked = False
        CheckBox9.Checked = False
        CheckBox1.Checked = False
        chbP3_offr_ans.Checked = False
        CheckBox14.Checked = False

    End Sub
    ''' <summary>
    ''' Same kind of reset for another section's fields.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ComboBox21.SelectedIndex = 0
        CheckBox20.Checked = False
        TextBox61.Text = "0"
        TextBox69.Text = "0"
        CheckBox31.Checked = False
        CheckBox16.Checked = False
        CheckBox44.Checked = False
        CheckBox42.Checked = False
        CheckBox10.Checked = False
        CheckBox41.Checked = False
        CheckBox17.Checked = False
        CheckBox52.Checked = False
    End Sub

    ''' <summary>
    ''' Walks the whole control tree recursively and attaches SetIsDirty to the change event of each
    ''' text box, combo box, ComboDORVANEX, check box and radio button. These events are also raised
    ''' by changes made in code, not only by the user.
    ''' </summary>
    Private Sub AddDirtyEvent(ctrl As System.Windows.Forms.Control)

        For Each cntl As Control In ctrl.Controls()
            If TypeOf (cntl) Is TextBox Then
                Dim txtBox As TextBox = cntl
                AddHandler txtBox.TextChanged, AddressOf SetIsDirty
            End If
            If TypeOf (cntl) Is ComboBox Then
                Dim cboBox As ComboBox = cntl
                AddHandler cboBox.SelectedIndexChanged, AddressOf SetIsDirty
            End If
            ' ComboDORVANEX is checked separately from ComboBox and uses its own
            ' SelectedIndexChanged event.
            If TypeOf (cntl) Is ComboDORVANEX Then
                Dim cboBox As ComboDORVANEX = cntl
                AddHandler cboBox.SelectedIndexChanged, AddressOf SetIsDirty
            End If
            If TypeOf (cntl) Is CheckBox Then
                Dim chkBox As CheckBox = cntl
                AddHandler chkBox.CheckedChanged, AddressOf SetIsDirty
            End If
            If TypeOf (cntl) Is RadioButton Then
                Dim radButton As RadioButton = cntl
                AddHandler radButton.CheckedChanged, AddressOf SetIsDirty
            End If

            If cntl.Controls.Count > 0 Then
                AddDirtyEvent(cntl)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only ever sets the flag to True. Nothing in these handlers clears it.
    ''' </summary>
    Private Sub SetIsDirty(sender As Object, e As EventArgs)
        is_Dirty = True
    End Sub
    Private Sub TextBox98_Validating(sender As Object, e As CancelEventArgs) Handles TextBox98.Validating
        ' These boxes accept 0 to 2 and turn tomato when valid.
        e.Cancel = ValidarRango(TextBox98, 0, 2, System.Drawing.Color.Tomato)
    End Sub

    Private Sub TextBox94_Validating(sender As Object, e As CancelEventArgs) Handles TextBox94.Validating
        e.Cancel = ValidarRango(TextBox94, 0, 2, System.Drawing.Color.Tomato)
    End Sub

    Private Sub TextBox89_Validating(sender As Object, e As CancelEventArgs) Handles TextBox89.Validating
        e.Cancel = ValidarRango(TextBox89, 0, 2, System.Drawing.Color.Tomato)
    End Sub

    Private Sub TextBox74_Validating(sender As Object, e As CancelEventArgs) Handles TextBox74.Validating
        e.Cancel = ValidarRango(TextBox74, 0, 2, System.Drawing.Color.Tomato)
    End Sub

    Private Sub TextBox99_Validating(sender As Object, e As CancelEventArgs) Handles TextBox99.Validating
        ' These boxes accept 0 or 10 to 250 and turn tomato when valid.
        e.Cancel = ValidarRango(TextBox99, 10, 250, System.Drawing.Color.Tomato)
    End Sub

    Private Sub TextBox95_Validating(sender As Object, e As CancelEventArgs) Handles TextBox95.Validating
        e.Cancel = ValidarRango(TextBox95, 10, 250, System.Drawing.Color.Tomato)
    End Sub

    Private Sub TextBox91_Validating(sender As Object, e As CancelEventArgs) Handles TextBox91.Validating
        e.Cancel = ValidarRango(TextBox91, 10, 250, System.Drawing.Color.Tomato)
    End Sub

    Private Sub TextBox1_Validating(sender As Object, e As CancelEventArgs) Handles TextBox1.Validating
        e.Cancel = ValidarRango(TextBox1, 10, 250, System.Drawing.Color.Tomato)
    End Sub


End Class
