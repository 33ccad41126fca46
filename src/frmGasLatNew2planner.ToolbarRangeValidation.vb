' Implements the outlet planner form's toolbar actions, template handling and numeric range
' checks. The Previous and Next buttons move the shared myOutlID, dt and dr fields to the
' neighbouring OUTL record, then call Fill_Form and Set_Error_Mesages. Templates are saved from,
' and loaded into, the controls on every tab page. Each control is matched to a column through its
' Tag, after a leading "#" (and, when loading, "%") is removed. Validating handlers pass each
' TextBox to ValidarRango, whose result becomes e.Cancel, so an invalid entry keeps the focus in
' its box.
Imports MySql.Data.MySqlClient
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports ZedGraph
Imports System.Drawing.Drawing2D
Imports System.Net.WebRequestMethods
Imports System.Data.OleDb
Imports System.Xml.Linq
Imports System.Math
Imports Syncfusion.WinForms.Controls
Imports Syncfusion.Windows.Forms
Imports Syncfusion.GridExcelConverter
Imports Syncfusion.Windows.Forms.Tools
Imports System.Net.Mail
Imports ZedGraph.GraphPane
Imports ZedGraph.PointPairList
Imports System.Media

Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm


    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick

        Dim r As Integer
        Dim c1 As Integer
        Dim str1 As String

        ' Acts only on a double-click in the first column of a data row; RowIndex -1 is the header
        ' row. The field name is read from column 1 of the same row.
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                ' Scans controls at most one level deep: direct children of each tab page, plus
                ' the children of any GroupBox. Every control whose Tag matches selects its tab
                ' and takes focus, so with duplicate tags the last one scanned wins.
                For c1 = 0 To TabControl1.TabPages.Count - 1

                    For Each cntl In TabControl1.TabPages(c1).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each a In cntl.Controls
                                ' A leading "#" on the Tag is removed before comparing, so
                                ' "#PRICE" and "PRICE" both match a grid value of "PRICE".
                                If Strings.Left(a.Tag, 1) = "#" Then
                                    str1 = Strings.Right(a.Tag, Len(a.Tag) - 1)
                                Else
                                    str1 = a.Tag
                                End If
                                If str1 = DataGridView1(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = c1
                                    a.Focus()
                                End If
                            Next
                        Else
                            If Strings.Left(cntl.Tag, 1) = "#" Then

                                Debug.Print(NZ(dr.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString), 0))
                                str1 = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                            Else
                                str1 = cntl.Tag
                            End If
                            If str1 = DataGridView1(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = c1
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If
        End If

    End Sub


    Private Sub TS_mnu_PREV_Click(sender As System.Object, e As System.EventArgs) Handles TS_btn_Prev.Click
        Dim LastID As Integer

        ' Takes the single record with the nearest lower OUTL_ID. For example, with IDs 5, 8 and
        ' 12 and the current ID 8, this returns 5.
        Dim dt1 = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " + myOutlID.ToString + " order by OUTL_ID desc limit 1 ;")

        ' At the first record nothing is found, and the form, myOutlID, dt and dr are left
        ' unchanged.
        If dt1.Rows.Count > 0 Then
            LastID = dt1.Rows(0).Item("OUTL_ID")
            myOutlID = LastID
        Else

            Exit Sub
        End If

        ' dt and dr must be replaced before Fill_Form runs, since the refresh reads from the new
        ' row.
        dt = dt1
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

    End Sub

    Private Sub TS_mnu_NEXT_Click(sender As System.Object, e As System.EventArgs) Handles TS_btn_Next.Click

        Dim LastID As Integer

        ' Mirrors the Previous handler with ">" and ascending order. From ID 8 among 5, 8 and 12,
        ' this moves to 12, and at the last record it does nothing.
        Dim dt1 = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " + myOutlID.ToString + " order by OUTL_ID asc limit 1 ;")

        If dt1.Rows.Count > 0 Then
            LastID = dt1.Rows(0).Item("OUTL_ID")
            myOutlID = LastID
        Else

            Exit Sub
        End If

        dt = dt1
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()


    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Dim result As System.Windows.Forms.DialogResult
        result = MessageBox.Show(Me, "Are you sure you want create a New Template?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = vbYes Then
            Dim Message, Title, Default_val As String
            Dim Response1
            Dim SQL_cmd As String
            Dim dt1 As DataTable

            Dim c1 As Integer


            Message = "Enter template Name" ' Set prompt.
            Title = "Create a New Template" ' Set title.
            Default_val = "NewName" ' Set default.
            ' Display message, title, and default value.
            Response1 = MySqlHelper.EscapeString(InputBox(Message, Title, Default_val, -1, -1))
            If Response1 = "" Then
                Exit Sub
            End If

            dt1 = BD.QueryView("Select * from OUTL_TEMPLATE Where Plantilla_NAME='" & Response1 & "'")

            ' An existing template with the same name is deleted only after confirmation;
            ' otherwise the process stops and no row is written.
            If dt1.Rows.Count > 0 Then
                result = MessageBox.Show(Me, "Template Exist.  Do you want to replace it?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If result = vbYes Then
                    BD.QueryDelete("Delete from OUTL_TEMPLATE Where Plantilla_NAME='" & Response1 & "'")
                Else
                    MsgBox("Template creation was not completed.")
                    Exit Sub
                End If
            End If
            Me.Cursor = Cursors.WaitCursor

            ' The row is inserted with only its name, then filled by one UPDATE per tab page
            ' below.
            Message = "Insert into OUTL_TEMPLATE (Plantilla_NAME) Values ('" & Response1 & "');"
            BD.QueryInsert(Message)
            SQL_cmd = ""
            For c1 = 0 To TabControl1.TabPages.Count - 1
                SQL_cmd = "Update OUTL_TEMPLATE Set "
                For Each cntl In TabControl1.TabPages(c1).Controls
                    ' Keeps outlet identity and coordinates out of templates. The filter tests the
                    ' top-level control's Tag, so controls inside a GroupBox go to setData without
                    ' this check.
                    If cntl.Tag <> "#OUTL_ID" And cntl.Tag <> "#LATY_NUM" And cntl.Tag <> "#LONX_NUM" And cntl.Tag <> "LATY_NUM" And cntl.Tag <> "LONX_NUM" Then
                        If TypeName(cntl) = "GroupBox" Then


                            For Each a In cntl.Controls
                                setData(SQL_cmd, a)
                            Next
                        Else

                            setData(SQL_cmd, cntl)
                        End If
                    End If

                Next


                ' Removes the last two characters of the SET list built by setData before the
                ' WHERE clause is appended.
                SQL_cmd = SQL_cmd.Substring(0, SQL_cmd.Length - 2)
                SQL_cmd = SQL_cmd + " Where Plantilla_NAME=""" & Response1 & """;"
                BD.QueryUpdate(SQL_cmd)
            Next
            Me.Cursor = Cursors.Default
            MsgBox("Template has been created.")
        End If
    End Sub

    Private Sub cbo_Templates_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbo_Templates.SelectedIndexChanged

        Dim result As System.Windows.Forms.DialogResult
        ' Asks for confirmation on every selection change; answering No leaves the current field
        ' values untouched.
        result = MessageBox.Show(Me, "Are you sure you want to LOAD a new Template into this tactic?  ", "Creating...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Dim dt1 As DataTable
            Dim dr1 As DataRow
            Dim c As Object, str1 As String, c1 As Integer
            Dim columna As DataColumn

            dt1 = New DataTable
            str1 = ""
            ' If no template has the selected name, the cursor is restored and the handler returns
            ' without a message.
            dt1 = BD.queryDataTable("SELECT * from OUTL_TEMPLATE where PLantilla_Name=""" & MySqlHelper.EscapeString(cbo_Templates.Text) & """;")
            If dt1.Rows.Count = 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            dr1 = dt1.Rows(0)


            ' Loops over the template's columns, not over the controls, and skips
            ' location-specific columns. Skipped are identity, coordinates, name, traffic,
            ' barrier, lane, access, address and tactic ID, so loading a template never overwrites
            ' them.
            For Each columna In dt1.Columns
                If columna.ColumnName <> "OUTL_ID" And columna.ColumnName <> "LONX_NUM" And columna.ColumnName <> "LATY_NUM" And columna.ColumnName.ToUpper <> "PLANTILLA_NAME" And
                columna.ColumnName.ToUpper <> "ADDRESS1_TRAFFIC" And columna.ColumnName.ToUpper <> "ADDRESS2_TRAFFIC" And
                columna.ColumnName.ToUpper <> "DSL_ADR1_AADT_TRAFF" And columna.ColumnName.ToUpper <> "DSL_ADR2_AADT_TRAFF" And
                columna.ColumnName.ToUpper <> "CNG_ADDR1_TRAFF" And columna.ColumnName.ToUpper <> "CNG_ADDR2_TRAFF" And
                columna.ColumnName.ToUpper <> "ADDRESS1_BARRIER" And columna.ColumnName.ToUpper <> "ADDRESS2_BARRIER" And
                columna.ColumnName.ToUpper <> "ADDRESS1_THRU_LANES" And columna.ColumnName.ToUpper <> "ADDRESS2_THRU_LANES" And columna.ColumnName.ToUpper <> "ACCESS_2_PRIMARY_ST" And
                columna.ColumnName.ToUpper <> "ACCESS_TO_3RD_STREET" And columna.ColumnName.ToUpper <> "ADDRESS" And columna.ColumnName.ToUpper <> "TACTIC_ID" Then
                    For c1 = 0 To TabControl1.TabPages.Count - 1
                        For Each c In TabControl1.TabPages(c1).Controls
                            ' For a GroupBox, the matching child is filled and Exit For leaves
                            ' only the inner loop over its children; the scan then goes on with
                            ' the tab page's remaining controls.
                            If TypeName(c) = "GroupBox" Then

                                For Each d In c.Controls
                                    If TypeName(d) = "Label" Then
                                        Continue For
                                    End If

                                    ' Loading accepts both "#" and "%" prefixes. Matching ignores
                                    ' case, so a column named "Price" fills a control tagged
                                    ' "%PRICE".
                                    If Strings.Left(d.Tag, 1) = "#" Or Strings.Left(d.Tag, 1) = "%" Then
                                        str1 = Strings.Right(d.Tag, Len(d.Tag) - 1)
                                    Else
                                        str1 = d.Tag
                                    End If

                                    ' Controls with no Tag or an empty Tag cannot map to a column
                                    ' and are passed over.
                                    If str1 Is Nothing Then
                                        Continue For
                                    End If

                                    If str1 = "" Then
                                        Continue For
                                    End If

                                    If columna.ColumnName.ToString.ToUpper = str1.ToString.ToUpper Then
                                        getDataTemplate(d, dr1)
                                        Exit For
                                    End If
                                Next

                            Else

                                If TypeName(c) = "Label" Then
                                    Continue For
                                End If

                                If Strings.Left(c.Tag, 1) = "#" Or Strings.Left(c.Tag, 1) = "%" Then
                                    str1 = Strings.Right(c.Tag, Len(c.Tag) - 1)
                                Else
                                    str1 = c.Tag
                                End If

                                If str1 Is Nothing Then
                                    Continue For
                                End If

                                If str1 = "" Then
                                    Continue For
                                End If

                                ' A top-level match fills the control, and Exit For stops scanning
                                ' this tab page; the next tab page is still searched for the same
                                ' column.
                                If columna.ColumnName.ToString.ToUpper = str1.ToString.ToUpper Then
                                    getDataTemplate(c, dr1)
                                    Exit For
                                End If

                            End If

                        Next

                    Next

                End If

            Next

            Me.Cursor = Cursors.Default
            MsgBox("Template has been loaded.")

        End If
    End Sub

    ''' <summary>
    ''' Returns True when the entry is rejected, so callers assign the result straight to e.Cancel.
    ''' An empty box is first set to "0", and 0 is always accepted, even when it is below min.
    ''' </summary>
    Public Function ValidarRango(ByVal text As TextBox, ByVal min As Double, ByVal max As Double, ByVal color1 As Color) As Boolean
        Try

            If text.Text.Length = 0 Then
                text.Text = 0
            End If

            ' Text that cannot be converted throws and goes to the Catch block. There the box is
            ' reset to 0, given the normal colour and True is returned, so focus still stays in
            ' the box.
            Dim valorText As Single = Convert.ToSingle(text.Text)
            ' For example, with min 50 and max 250: 120 and 0 pass and get color1, while 300 turns
            ' white and shows "Rango de 50 a 250".
            If ((valorText <= max) And (valorText >= min)) Or valorText = 0 Then
                text.BackColor = color1

                Return False


            Else
                text.BackColor = Color.White

                ' The bounds are rounded to one decimal only for the message; the comparison uses
                ' the exact values.
                MsgBox("Valor invalido. (Rango de " + Round(min, 1).ToString + " a " + Round(max, 1).ToString + ")")
                Return True

            End If

        Catch ex As Exception

            text.Text = 0
            text.BackColor = color1

            Return True

        End Try

    End Function

    Private Sub txtOverrideAreaScore1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOverrideAreaScore1.Validating

        ' Override area scores accept 50 to 250, with 0 allowed as "no override" by ValidarRango.
        e.Cancel = ValidarRango(Me.txtOverrideAreaScore1, 50, 250, Color.LightSkyBlue)

    End Sub
    Private Sub txtOverrideAreaScore2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOverrideAreaScore2.Validating

        e.Cancel = ValidarRango(Me.txtOverrideAreaScore2, 50, 250, Color.LightSkyBlue)

    End Sub

    Private Sub txtOverrideAreaScore3__Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOverrideAreaScore3.Validating

        e.Cancel = ValidarRango(Me.txtOverrideAreaScore3, 50, 250, Color.LightSkyBlue)

    End Sub
    Private Sub txtOverrideAreaScore4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtOverrideAreaScore4.Validating

        e.Cancel = ValidarRango(Me.txtOverrideAreaScore4, 50, 250, Color.LightSkyBlue)

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles TA_REPORT.Click

        Dim f1 As New Entor_Gen
        ' Opens the report window for whichever outlet is current when the button is pressed.
        f1.iniID(myOutlID)
        f1.Show()

    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click

        ' The photo name is the outlet ID followed by "A" and the extension, e.g. ID 1234 gives
        ' "1234A.JPG". Both upper- and lower-case extensions are tried, because the two spellings
        ' may be distinct files on the web server.
        If ExistWebPic(Utilities.Photos_Dir + myOutlID.ToString + "A.JPG") Then

            Dim f As New MyPhotos1
            f.iniID(myOutlID, myDORVANEXMap)
            f.Show()

        ElseIf ExistWebPic(Utilities.Photos_Dir + myOutlID.ToString + "A.jpg") Then

            Dim f As New MyPhotos1
            f.iniID(myOutlID, myDORVANEXMap)
            f.Show()
        Else

            MsgBox("No Picture available for outlet " & myOutlID)

        End If

    End Sub

    ''' <summary>
    ''' Resets a fixed set of fields to defaults: text to "0", first combo entry and unchecked
    ''' boxes. SelectedIndex = 0 requires each combo to have at least one item.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        cboCSTBrand.Text = ""
        ComboBox16.SelectedIndex = 0
        txtP3_vol.Text = "0"
        Me.TextBox55.Text = "0"
        ComboBox17.SelectedIndex = 0
        ComboBox18.SelectedIndex = 0
        ComboBox20.SelectedIndex = 0
        ComboBox19.SelectedIndex = 0
        cboPrice.SelectedIndex = 0
        ComboDORVANEX9.SelectedIndex = 0
        TextBox27.Text = "0"
        TextBox56.Text = "0"
        TextBox34.Text = "0"
        TextBox86.Text = "0"
        TextBox57.Text = "0"

        CheckBox15.Checked = False
        CheckBox19.Checked = False
        CheckBox9.Checked = False
        CheckBox1.Checked = False
        chbP3_offr_ans.Checked = False
        CheckBox14.Checked = False

    End Sub

    ''' <summary>
    ''' Resets another fixed group of fields in the same way as the routine above, here bound to
    ''' Button1.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

        ComboBox21.SelectedIndex = 0
        CheckBox20.Checked = False
        TextBox61.Text = "0"
        Me.TextBox69.Text = "0"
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
    ''' Walks the control tree recursively, so controls nested at any depth get the handler. Each
    ''' change event sets is_Dirty. Calling this twice on the same container attaches the handler
    ''' twice, which still only sets the flag.
    ''' </summary>
    Private Sub AddDirtyEvent(ByVal ctrl As Control)
        For Each x As Control In ctrl.Controls
            If TypeOf x Is TextBox Then
                Dim tBox As TextBox = DirectCast(x, TextBox)
                AddHandler tBox.TextChanged, AddressOf Me.SetIsDirty
            End If
            If TypeOf x Is ComboBox Then
                Dim tBox As ComboBox = DirectCast(x, ComboBox)
                AddHandler tBox.SelectedIndexChanged, AddressOf Me.SetIsDirty
            End If
            If TypeOf x Is ComboDORVANEX Then
                Dim tBox As ComboDORVANEX = DirectCast(x, ComboDORVANEX)
                AddHandler tBox.SelectedIndexChanged, AddressOf Me.SetIsDirty
            End If
            If TypeOf x Is CheckBox Then
                Dim tBox As CheckBox = DirectCast(x, CheckBox)
                AddHandler tBox.CheckedChanged, AddressOf Me.SetIsDirty
            End If
            If TypeOf x Is RadioButton Then
                Dim tBox As RadioButton = DirectCast(x, RadioButton)
                AddHandler tBox.CheckedChanged, AddressOf Me.SetIsDirty
            End If

            If x.Controls.Count > 0 Then
                AddDirtyEvent(x)
            End If
        Next
    End Sub
    Private Sub SetIsDirty(ByVal sender As Object, ByVal e As EventArgs)
        ' Only sets the flag to True; nothing here clears it, so any reset must be done elsewhere.
        is_Dirty = True
    End Sub

    Private Sub TextBox98_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox98.Validating

        ' These boxes accept 0 to 2 and turn Tomato when valid.
        e.Cancel = ValidarRango(Me.TextBox98, 0, 2, Color.Tomato)

    End Sub

    Private Sub TextBox94_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox94.Validating

        e.Cancel = ValidarRango(Me.TextBox94, 0, 2, Color.Tomato)

    End Sub

    Private Sub TextBox89_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox89.Validating

        e.Cancel = ValidarRango(Me.TextBox89, 0, 2, Color.Tomato)

    End Sub

    Private Sub TextBox74_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox74.Validating

        e.Cancel = ValidarRango(Me.TextBox74, 0, 2, Color.Tomato)

    End Sub

    Private Sub TextBox99_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox99.Validating

        ' These boxes accept 10 to 250, with 0 also allowed by ValidarRango.
        e.Cancel = ValidarRango(Me.TextBox99, 10, 250, Color.Tomato)

    End Sub

    Private Sub TextBox95_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox95.Validating

        e.Cancel = ValidarRango(Me.TextBox95, 10, 250, Color.Tomato)

    End Sub

    Private Sub TextBox91_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox91.Validating

        e.Cancel = ValidarRango(Me.TextBox91, 10, 250, Color.Tomato)

    End Sub

    Private Sub TextBox1_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles TextBox1.Validating

        e.Cancel = ValidarRango(Me.TextBox1, 10, 250, Color.Tomato)

    End Sub

    Private Sub TS_mnu_Forecourt_Click(sender As System.Object, e As System.EventArgs) Handles TS_mnu_Forecourt.Click

        ' Tab indices 0, 1 and 2 match the Forecourt, Ancillaries and C-Store menu items. The
        ' selected item is shown in blue and the other two in black.
        TabControl1.SelectedIndex = 0
        Me.TS_mnu_Forecourt.ForeColor = Color.Blue
        Me.TS_mnu_CSTORE.ForeColor = Color.Black
        Me.TS_mnu_Ancillaries.ForeColor = Color.Black

    End Sub

    Private Sub TS_mnu_Ancillaries_Click(sender As System.Object, e As System.EventArgs) Handles TS_mnu_Ancillaries.Click

        TabControl1.SelectedIndex = 1
        Me.TS_mnu_Ancillaries.ForeColor = Color.Blue
        Me.TS_mnu_CSTORE.ForeColor = Color.Black
        Me.TS_mnu_Forecourt.ForeColor = Color.Black

    End Sub

    Private Sub TS_mnu_CSTORE_Click(sender As System.Object, e As System.EventArgs) Handles TS_mnu_CSTORE.Click
        TabControl1.SelectedIndex = 2
        Me.TS_mnu_CSTORE.ForeColor = Color.Blue
        Me.TS_mnu_Forecourt.ForeColor = Color.Black
        Me.TS_mnu_Ancillaries.ForeColor = Color.Black

    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' Each button passes the section name to applyTemplates: "Forecourt", "Ancillaries" or
        ' "Store".
        applyTemplates("Forecourt")

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        applyTemplates("Ancillaries")

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        applyTemplates("Store")

    End Sub


End Class
