' Drives the gas-survey form's navigation and touch input. A grid of field keys jumps to the
' matching tagged control on its tab. Previous, next and find buttons load a row from the OUTL
' table by OUTL_ID into the shared dt and dr fields, then call Fill_Form and Set_Error_Mesages.
' Clicks on combo boxes and the search box open on-screen keyboard dialogs, whose text is written
' back when the dialog returns OK. A map button centres _myMap on the stored coordinates of the
' current station.
Imports GMap.NET.WindowsForms
Imports GMap.NET

Partial Public Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A click in column 0 looks for the control whose Tag matches the key in column 1 of that row.
    ''' It searches controls placed directly on each tab page, and one level into any control whose
    ''' type name is exactly GroupBox. Header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim i As Integer
        Dim my_index As String = ""
        Dim obj As Object
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                For i = 0 To TabControl1.TabPages.Count - 1
                    For Each cntl In TabControl1.TabPages(i).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each obj In cntl.Controls
                                If Strings.Left(CType(obj.Tag, String), 1) = "#" Then
                                    ' A leading "#" is dropped from the tag, so tags "#12" and
                                    ' "12" both match a cell holding "12". A control with no tag
                                    ' gives an empty key.
                                    my_index = Strings.Right(obj.Tag, Len(obj.Tag) - 1).ToString
                                Else
                                    If obj.Tag <> Nothing Then
                                        my_index = obj.Tag
                                    Else
                                        my_index = ""
                                    End If
                                End If
                                ' The loops never exit early, so when several controls match, the
                                ' last one found sets the selected tab and gets focus.
                                If my_index = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = i
                                    obj.Focus()
                                End If
                            Next
                        Else
                            ' Controls that sit directly on the tab page go through the same "#"
                            ' stripping and matching as controls inside group boxes.
                            If Strings.Left(CType(cntl.Tag, String), 1) = "#" Then
                                my_index = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                            Else
                                If cntl.Tag <> Nothing Then
                                    my_index = cntl.Tag
                                Else
                                    my_index = ""
                                End If
                            End If
                            If my_index = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = i
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the click handler's tab-and-focus search for a double-click in column 0, but reads
    ''' each Tag without first checking it for Nothing.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Dim i As Integer
        Dim my_index As String
        Dim obj As Object
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                For i = 0 To TabControl1.TabPages.Count - 1
                    For Each cntl In TabControl1.TabPages(i).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each obj In cntl.Controls

                                If Strings.Left(obj.Tag, 1) = "#" Then
                                    my_index = Strings.Right(obj.Tag, Len(obj.Tag) - 1)
                                Else
                                    my_index = obj.Tag
                                End If
                                If my_index = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = i
                                    obj.Focus()
                                End If
                            Next
                        Else
                            If Strings.Left(cntl.Tag, 1) = "#" Then
                                my_index = Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)
                            Else
                                my_index = cntl.Tag
                            End If
                            If my_index = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = i
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If
        End If
    End Sub

    Private Sub ts_btn_Prev_Click(sender As Object, e As EventArgs) Handles TS_btn_Prev.Click
        ' Clears the new-record flag and the pending coordinates before the query runs. They stay
        ' cleared even when no row is found and the current record is kept.
        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0

        ' Descending order with limit 1 picks the nearest lower ID. With rows 118 and 125 and a
        ' current ID of 120, the query returns 118.
        Dim mySQL = "SELECT * from OUTL Where OUTL_ID< " & myOutlID.ToString & " order by OUTL_ID desc limit 1 ;"
        Dim dtTEMP As DataTable
        dtTEMP = BD.QueryView(mySQL)
        ' When no lower ID exists, myOutlID, the title and the loaded row are left as they were.
        If dtTEMP.Rows.Count > 0 Then
            myOutlID = CType(dtTEMP.Rows(0).Item("OUTL_ID"), Integer)
        Else
            Exit Sub
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID.ToString
        ' The whole one-row result replaces the shared dt, and dr points at its single row before
        ' Fill_Form and Set_Error_Mesages run.
        dt = dtTEMP
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
        TS_TXT_Find_OUTL.Text = ""

    End Sub

    Private Sub TS_btn_Next_Click(sender As Object, e As EventArgs) Handles TS_btn_Next.Click
        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0

        ' This mirrors Prev with ascending order. From 120, with rows 118 and 125, it loads 125.
        ' At the highest ID nothing changes apart from the cleared flags.
        Dim mySQL = "SELECT * from OUTL Where OUTL_ID> " & myOutlID.ToString & " order by OUTL_ID asc limit 1 ;"
        Dim dtTEMP As DataTable
        dtTEMP = BD.QueryView(mySQL)
        If dtTEMP.Rows.Count > 0 Then
            myOutlID = CType(dtTEMP.Rows(0).Item("OUTL_ID"), Integer)
        Else
            Exit Sub
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID.ToString
        dt = dtTEMP
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
        TS_TXT_Find_OUTL.Text = ""
    End Sub

    Private Sub tsbPhoto_Click(sender As Object, e As EventArgs) Handles tsbPhoto.Click

    End Sub

    ''' <summary>
    ''' Re-reads the current station's coordinates from OUTL and moves the map there.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        Dim dt1 As New DataTable()
        Dim dr1 As DataRow
        Dim mySQL1 = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dt1 = BD.queryDataTable(mySQL1)
        If dt1.Rows.Count > 0 Then
            dr1 = dt1.Rows(0)

            Try
                ' PointLatLng takes latitude first, so LATY_NUM comes before LONX_NUM. If a value
                ' fails to parse, a message box shows the error and the map stays where it is.
                _myMap.Position = New PointLatLng(Double.Parse(dr1("LATY_NUM")), Double.Parse(dr1("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub cboGASBrand_MouseDown(sender As Object, e As MouseEventArgs) Handles cboGASBrand.MouseDown
        ' A right click leaves the list closed. Any other button opens it.
        If e.Button = MouseButtons.Right Then
        Else
            Me.cboGASBrand.DroppedDown = True
        End If
    End Sub

    Private Sub comboBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles ComboDORVANEX1.MouseDown
        If e.Button = MouseButtons.Right Then
        Else
            Me.ComboDORVANEX1.DroppedDown = True
        End If
    End Sub

    Private Sub cboGASBrand_Click(sender As Object, e As EventArgs) Handles cboGASBrand.Click
        ' Opens the on-screen keyboard seeded with the current brand. Only an OK result overwrites
        ' the text. Forms shown with ShowDialog are not disposed on close, so the form is disposed
        ' explicitly.
        Dim frm As New frmTeclado
        frm.txtCodigo.Text = cboGASBrand.Text
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            cboGASBrand.Text = frm._Observaciones
        End If
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' This handler is attached to cboCVSBrand.Click, not to ComboDORVANEX1.
    ''' </summary>
    Private Sub ComboDORVANEX1_Click(sender As Object, e As EventArgs) Handles cboCVSBrand.Click
        ' The same keyboard round trip as for cboGASBrand, applied to cboCVSBrand.
        Dim frm As New frmTeclado
        frm.txtCodigo.Text = cboCVSBrand.Text
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            cboCVSBrand.Text = frm._Observaciones
        End If
        frm.Dispose()
    End Sub
    Private Sub cbCustomer_KeyUp(sender As Object, e As KeyEventArgs) Handles ComboDORVANEX1.DoubleClick
        ' A double-click on ComboDORVANEX1 opens its list, as a left press does through its
        ' MouseDown handler.
        Me.ComboDORVANEX1.DroppedDown = True
    End Sub

    Private Sub TextBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles TS_TXT_Find_OUTL.Click
        ' The numeric keypad starts empty rather than showing the current search text. Focus
        ' returns to the search box after the dialog closes.
        Dim frm As New frmTecladoNumerico1
        frm.txtCodigo.Text = ""
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            TS_TXT_Find_OUTL.Text = frm._Observaciones
        End If
        frm.Dispose()
        TS_TXT_Find_OUTL.Focus()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Find_btn.Click
        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0

        ' IsNumeric guards the comparison through AndAlso, so text such as "abc" is never compared
        ' with 0. "15" passes, while "0" or "-3" leave the form unchanged.
        If IsNumeric(TS_TXT_Find_OUTL.Text) AndAlso TS_TXT_Find_OUTL.Text > 0 Then
            myOutlID = CType(TS_TXT_Find_OUTL.Text, Integer)
        Else
            Exit Sub
        End If

        ' An exact-ID lookup. When no OUTL row has that ID, the method exits without touching the
        ' title, dt or dr.
        Dim mySQL = "SELECT * from OUTL Where OUTL_ID= " & myOutlID.ToString & ";"

        Dim dtTEMP As DataTable
        dtTEMP = BD.QueryView(mySQL)
        If dtTEMP.Rows.Count > 0 Then
            myOutlID = CType(dtTEMP.Rows(0).Item("OUTL_ID"), Integer)
        Else
            Exit Sub
        End If
        Me.Text = "Atributos de la Estación - " & myOutlID.ToString
        dt = dtTEMP
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
        TS_TXT_Find_OUTL.Text = ""
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' The two toolbar buttons act as tab selectors. The button for the selected tab (3 for tab
        ' 0, 2 for tab 1) turns blue and the other turns black.
        TabControl1.SelectedIndex = 0
        ToolStripButton3.ForeColor = Color.Blue
        ToolStripButton2.ForeColor = Color.Black
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        TabControl1.SelectedIndex = 1
        ToolStripButton3.ForeColor = Color.Black
        ToolStripButton2.ForeColor = Color.Blue
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Nothing is cleared unless the user answers Yes.
        Dim response As MsgBoxResult = MsgBox("Are you sure you want to clear the C-Store data?", MsgBoxStyle.YesNo, "Clear C-Store Data")
        If response = MsgBoxResult.Yes Then
            cboCVSBrand.Text = ""
            ComboBox1.Text = ""
            TextBox27.Text = ""
            TextBox55.Text = ""
            TextBox34.Text = ""
            TextBox56.Text = ""
            TextBox57.Text = ""
            TextBox67.Text = ""
            TextBox86.Text = ""
            CheckBox9.Checked = False
            CheckBox13.Checked = False
            CheckBox14.Checked = False
            CheckBox19.Checked = False
            CheckBox24.Checked = False
            CheckBox48.Checked = False
            CheckBox49.Checked = False
            CheckBox51.Checked = False
            CheckBox54.Checked = False
            CheckBox55.Checked = False
            CheckBox56.Checked = False
            CheckBox57.Checked = False
            CheckBox60.Checked = False
            CheckBox61.Checked = False
            CheckBox62.Checked = False
            CheckBox64.Checked = False
            CheckBox65.Checked = False
            ComboDORVANEX1.Text = ""
            ' The integer 1 converts to True, so each of these radio buttons is set as checked.
            RadioButtonDORVANEX82.Checked = 1
            RadioButtonDORVANEX93.Checked = 1
            RadioButtonDORVANEX94.Checked = 1
            RadioButtonDORVANEX95.Checked = 1
            RadioButtonDORVANEX96.Checked = 1
        Else

        End If

    End Sub

    Private Sub cboCVSBrand_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles cboCVSBrand.MouseDoubleClick
        ' Same keyboard dialog as the Click handler on this combo, but focus goes back to
        ' cboCVSBrand afterwards.
        Dim frm As New frmTeclado
        frm.txtCodigo.Text = cboCVSBrand.Text
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            cboCVSBrand.Text = frm._Observaciones
        End If
        frm.Dispose()
        cboCVSBrand.Focus()
    End Sub

End Class
