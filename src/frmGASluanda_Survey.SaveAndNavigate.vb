Imports GMap.NET
Imports GMap.NET.WindowsForms

Partial Public Class frmGASluanda_Survey
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save. It stamps the user name and checks the OUTL ID. A new record gets a
    ''' skeleton OUTL row, then one UPDATE per tab page. An existing record goes through
    ''' Save_Attributes_to_OUTL1. When OUTL_HISTORIC exists, a snapshot is written there, and
    ''' finally the error grid is rebuilt from dt.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        TXTpERSONA.Text = ApplicationUserName

        Dim valueOutlID As Integer
        Try
            ' The text is converted implicitly to Integer. Text such as "12a" throws, shows the
            ' message and ends the save before any database work.
            valueOutlID = txtOUTL_ID.Text
        Catch ex As Exception
            MsgBox("El OUTL ID debe ser un numero.")
            Return
        End Try
        If txtOUTL_ID.Text.Trim.Length = 0 Then
            MsgBox("El Numero de Tiendas no puede estar vacio")
            Exit Sub
        End If
        ' Every exit from here to the end of the method puts the cursor back to Default.
        Me.Cursor = Cursors.WaitCursor

        If NEW_RECORD = True Then
            ' The pending map coordinates replace the textboxes only when both are nonzero. For
            ' example, latitude 0 with longitude 13.2 leaves both textboxes unchanged.
            If (newLatitud <> 0.0 And newLongitud <> 0.0) Then
                LATY_NUM.Text = newLatitud
                LONX_NUM.Text = newLongitud
            End If

            'Create new record
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" + valueOutlID.ToString).Rows(0).Item(0) > 0 Then
                ' The entered ID already exists in OUTL, so nothing is inserted and New_OUTL_ID is
                ' cleared.
                MsgBox("Esta OUTL ID ya se encuentra en uso.")
                New_OUTL_ID = 0
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' Inserts a bare row whose ID and OUTL_ID both carry the entered number, OUTL_ID as a
            ' quoted string. The per-tab UPDATEs below fill in the remaining columns.
            BD.QueryInsert("Insert into OUTL(ID,OUTL_ID) values(" + valueOutlID.ToString + ",'" + valueOutlID.ToString + "')")
            ' Re-reads the new row into dt and dr. dr("ID") is used by the historic insert, and dt
            ' is checked by Set_Error_Mesages.
            dt = BD.QueryView("select * from OUTL where OUTL_ID=" + valueOutlID.ToString)
            dr = dt.Rows(0)
            myOutlID = dr("OUTL_ID")
            Me.Cursor = Cursors.WaitCursor
            Dim q As String = ""
            Try
                ' Each tab page produces its own UPDATE statement. q is restarted per page and
                ' setData appends one assignment per control. A False return deletes the freshly
                ' inserted row, so a rejected value leaves no partial record.
                For i As Integer = 0 To TabControl1.TabPages.Count - 1
                    q = "Update OUTL Set "
                    For Each cntl In TabControl1.TabPages.Item(i).Controls
                        ' Only direct children of a GroupBox are visited; controls nested one
                        ' level deeper are not scanned.
                        If TypeName(cntl) = "GroupBox" Then
                            For Each tBox As Object In cntl.Controls
                                If Not setData(q, tBox) Then
                                    BDParams.ExecParams("Delete from OUTL where OUTL_ID=@p0", valueOutlID)
                                    Me.Cursor = Cursors.Default
                                    Exit Sub
                                End If
                            Next
                        Else
                            If Not setData(q, cntl) Then
                                BDParams.ExecParams("Delete from OUTL where OUTL_ID=@p0", valueOutlID)
                                Me.Cursor = Cursors.Default
                                Exit Sub
                            End If
                        End If
                    Next cntl

                    'Remove last comma
                    q = q.Substring(0, q.Length - 2)
                    ' Strips the last two characters of the setData output, then adds the brand,
                    ' PMT_POST_PAY and LAST_MODIFIED to every page's statement. The brand is
                    ' upper-cased, backslashes and double quotes are escaped, and the result is
                    ' wrapped in double quotes, e.g. ab"c becomes "AB\"C".
                    q = q + ", P2_BR_NAME=" & Chr(34) & UCase(cboGASBrand.Text).Replace("\", "\\").Replace(Chr(34), "\" & Chr(34)) & Chr(34) & ", PMT_POST_PAY=1, LAST_MODIFIED='" & AssembleDateTime(Now) & "' "
                    q = q + " Where OUTL_ID=" + valueOutlID.ToString
                    BD.QueryUpdate(q)
                Next
            Catch ex As Exception
                ' Any exception from building or running the updates also removes the inserted
                ' row.
                MsgBox(ex.Message)
                BDParams.ExecParams("Delete from OUTL where OUTL_ID=@p0", valueOutlID)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try


            ' Clearing NEW_RECORD sends the next Save down the existing-record branch.
            New_OUTL_ID = CInt(txtOUTL_ID.Text)
            NEW_RECORD = False
            MsgBox("Store attributes have been saved")
        Else
            ' A False result from the existing-record save stops here, so no historic snapshot is
            ' written.
            If Save_Attributes_to_OUTL1(True, Now) Then
                MsgBox("Store attributes have been saved")
            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If


        ' Save record in OUTL_HISTORIC table only if table exists
        Dim res As DataTable = BD.QueryView("show tables like 'OUTL_HISTORIC'")
        ' The "show tables like" query returns one row only when the table exists.
        If res.Rows.Count > 0 Then
            ' The historic row's fecha and the attribute copy passed to Save_Attributes_to_OUTL1
            ' share this same timestamp.
            Dim eTime As Date = Now
            ' ID comes from whichever row dr last held, either the reread after insert or the row
            ' loaded by navigation.
            BD.QueryInsert("Insert into OUTL_HISTORIC(ID,OUTL_ID,fecha) values(" & dr("ID") & ",'" & valueOutlID.ToString & "','" & AssembleDateTime(eTime) & "')")
            If Not Save_Attributes_to_OUTL1(False, eTime) Then
                MsgBox("Store historic attributes have not been saved")
            End If
        Else
            MsgBox("no existe tabla historica")
        End If
        Set_Error_Mesages()
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub OnePAGERgasLat_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        'dont change anything
    End Sub
    Private Sub ErrorCheck_Click(sender As Object, e As EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub
    ''' <summary>
    ''' Runs the logic checks on dt and lists the results. Row i shows the message from
    ''' Errorlist_Lat(i, 1) in column 0. It keeps Errorlist_Lat(i, 2) in the hidden column 1, which
    ''' the click handlers compare with control tags.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        Call QCONTROL_LA.LogicChecks_Lat(dt)
        With Me.DataGridView1
            .Columns.Clear()
            ' The row count equals Error_Index_Lat, so Errorlist_Lat is read at indexes 0 to
            ' Error_Index_Lat - 1.
            .RowCount = QCONTROL_LA.Error_Index_Lat
            .ColumnCount = 2
            .Columns(0).Width = 450
            .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
            For Each row As DataGridViewRow In .Rows
                row.Cells(0).Value = QCONTROL_LA.Errorlist_Lat(row.Index, 1)
                row.Cells(1).Value = QCONTROL_LA.Errorlist_Lat(row.Index, 2)
            Next
            ' The column is hidden but keeps its values for the click handlers to read.
            .Columns(1).Visible = False
        End With

    End Sub
    ''' <summary>
    ''' A click on a message jumps to its field. Every control's Tag, with a leading "#" removed, is
    ''' compared with the row's hidden key. On a match the control's tab is selected and the control
    ''' is focused; for example, Tag "#P2_BR_NAME" matches key "P2_BR_NAME". The loops do not stop
    ''' at a match, so the last matching control keeps the focus.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) _
         Handles DataGridView1.CellContentClick
        Dim STR As String = ""
        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For i As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages.Item(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each tBox As Object In cntl.Controls
                            If Microsoft.VisualBasic.Left(tBox.Tag, 1) = "#" Then
                                STR = Microsoft.VisualBasic.Right(tBox.Tag, Len(tBox.Tag) - 1).ToString
                            Else
                                ' A control with no Tag gets an empty key.
                                If tBox.Tag <> Nothing Then
                                    STR = tBox.Tag
                                Else
                                    STR = ""
                                End If
                            End If
                            If STR = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = i
                                tBox.Focus()
                            End If
                        Next
                    Else
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            STR = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                        Else
                            If cntl.Tag <> Nothing Then
                                STR = cntl.Tag
                            Else
                                STR = ""
                            End If
                        End If
                        If STR = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the same tag search as the single-click handler, triggered by a double-click.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) _
               Handles DataGridView1.CellMouseDoubleClick
        Dim STR As String
        If e.ColumnIndex = 0 AndAlso e.RowIndex > -1 Then
            For i As Integer = 0 To TabControl1.TabPages.Count - 1
                For Each cntl In TabControl1.TabPages.Item(i).Controls
                    If TypeName(cntl) = "GroupBox" Then
                        For Each tBox As Object In cntl.Controls
                            If Microsoft.VisualBasic.Left(tBox.Tag, 1) = "#" Then
                                STR = Microsoft.VisualBasic.Right(tBox.Tag, Len(tBox.Tag) - 1)
                            Else
                                STR = tBox.Tag
                            End If
                            If STR = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = i
                                tBox.Focus()
                            End If
                        Next
                    Else
                        If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                            STR = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)
                        Else
                            STR = cntl.Tag
                        End If
                        If STR = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                            TabControl1.SelectedIndex = i
                            cntl.Focus()
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows the record with the highest OUTL_ID below the current one. At the first record the
    ''' query returns nothing and the method exits, but the new-record flag and pending coordinates
    ''' are already cleared.
    ''' </summary>
    Private Sub butDORVANEXPrevious_Click(sender As Object, e As EventArgs) Handles butDORVANEXPrevious.Click
        Dim newdt As DataTable

        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0

        ' For example, with current ID 120 and stored IDs 100, 115 and 130, this returns 115.
        newdt = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " & myOutlID.ToString & " order by OUTL_ID desc limit 1 ;")

        If newdt.Rows.Count > 0 Then
            myOutlID = newdt.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If

        Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString
        ' dt and dr are replaced before Fill_Form and Set_Error_Mesages, so the checks run on the
        ' newly loaded row.
        dt = newdt
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()

        '*****************************************
        '--To Find SURVEY_RECORD by QUERY any record
        txtFindOUTL.Text = ""

    End Sub

    Private Sub butDORVANEXNext_Click(sender As Object, e As EventArgs) Handles butDORVANEXNext.Click
        Dim newdt As DataTable
        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0

        ' For example, with current ID 120 and stored IDs 100, 115 and 130, this returns 130. At
        ' the last record no row comes back and the form stays as it is.
        newdt = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " & myOutlID.ToString & " order by OUTL_ID asc limit 1 ;")

        If newdt.Rows.Count > 0 Then
            myOutlID = newdt.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If
        Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString
        dt = newdt
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
        '*****************************************
        '--To Find SURVEY_RECORD by QUERY any record
        txtFindOUTL.Text = ""
    End Sub

    Private Sub tsbPhoto_Click(sender As Object, e As EventArgs) Handles tsbPhoto.Click

    End Sub

    ''' <summary>
    ''' Centres the map on the current record's stored coordinates.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)
        Dim dtr As DataTable = New DataTable
        Dim drr As DataRow
        Dim query As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dtr = BD.queryDataTable(query)

        If dtr.Rows.Count > 0 Then
            drr = dtr.Rows(0)
            Try
                ' Both values pass through CStr and Double.Parse with the current culture. A NULL
                ' or unparsable coordinate raises an exception that is shown as a message.
                _mymap.Position = New PointLatLng(Double.Parse(CStr(drr("LATY_NUM"))), Double.Parse(CStr(drr("LONX_NUM"))))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the numeric keypad. Only an OK result copies its value into the search box, and the
    ''' dialog is disposed whichever button closed it.
    ''' </summary>
    Private Sub TextBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles txtFindOUTL.MouseClick
        Dim tecn As New frmTecladoNumerico1
        tecn.txtCodigo.Text = ""
        If tecn.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtFindOUTL.Text = tecn._Observaciones
        End If
        tecn.Dispose()
        txtFindOUTL.Focus()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim newdt As DataTable

        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0
        ' AndAlso keeps CDbl from running on non-numeric text. "abc", "0" and negative numbers all
        ' end the search.
        If IsNumeric(txtFindOUTL.Text) AndAlso CDbl(txtFindOUTL.Text) > 0 Then
            ' myOutlID takes the typed number before the lookup. If no row matches, it still holds
            ' that number, and Previous and Next will start from it.
            myOutlID = txtFindOUTL.Text
        Else
            Exit Sub
        End If
        newdt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID.ToString & ";")
        If newdt.Rows.Count > 0 Then
            myOutlID = newdt.Rows(0)("OUTL_ID")
        Else
            Exit Sub
        End If
        Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString
        dt = newdt
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
        '*****************************************
        '--To Find SURVEY_RECORD by QUERY any record
        txtFindOUTL.Text = ""

    End Sub

    ''' <summary>
    ''' Opens the text keyboard filled with the current brand, and writes the edited text back only
    ''' when the dialog returns OK.
    ''' </summary>
    Private Sub cboCVSBrand_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles cboCVSBrand.MouseDoubleClick
        Dim tecn As New frmTeclado
        tecn.txtCodigo.Text = Me.cboCVSBrand.Text
        If tecn.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.cboCVSBrand.Text = tecn._Observaciones
        End If
        tecn.Dispose()
        cboCVSBrand.Focus()
    End Sub
End Class
