Option Explicit On
Imports MySqlBackup
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Math

Partial Public Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Before saving, focus is moved through each visible, enabled top-level control except plain
    ''' RadioButtons, and through CuadroDeTexto boxes inside top-level GroupBoxes. In WinForms a
    ''' control does not take focus when the control it leaves cancels validation, so the first
    ''' refusal ends that walk.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        Dim imagep As Control, imagen As Control
        For Each imagep In Me.Controls
            If imagep.Visible And imagep.Enabled _
                And TypeName(imagep) <> "RadioButton" Then
                imagep.Focus()
                If Not imagep.Focused Then Exit For
            End If
            If TypeName(imagep) = "GroupBox" Then
                For Each imagen In imagep.Controls
                    If imagen.Visible And imagen.Enabled _
                    And TypeName(imagep) <> "RadioButton" Then
                        If TypeName(imagen) = "CuadroDeTexto" Then
                            imagen.Focus()
                            If Not imagen.Focused Then Exit For
                        End If
                    End If
                Next
            End If
        Next
        ' Moving focus to txtTodoCorrecto last also validates the final control visited. If focus
        ' does not arrive there, the save stops with "Not saved" and nothing is written.
        txtTodoCorrecto.Focus()
        If Not txtTodoCorrecto.Focused Then
            MsgBox(ZALLALIA.Utilities.Translated_Str("Not saved"))
            Exit Sub
        End If
        ' The user name and today's date are written into their boxes before any of the save steps
        ' below read the form controls.
        TXTpERSONA.Text = ZALLALIA.Utilities.ApplicationUserName

        TextBox71.Text = ZALLALIA.Utilities.AssembleDate(Now())

        ' Only existing records are checked, because "NEW" skips this block. CInt must parse the
        ' text as an integer, so text such as "12a" ends the save with the number message.
        If txtOUTL_ID.Text <> "NEW" Then
            Try
                Dim idnum As Integer = CInt(txtOUTL_ID.Text)
            Catch ex As Exception
                MsgBox(ZALLALIA.Utilities.Translated_Str("THE ID MUST BE A NUMBER"))
                Exit Sub
            End Try

            If txtOUTL_ID.Text.Trim.Length = 0 Then
                MsgBox(ZALLALIA.Utilities.Translated_Str("THE DORVANEX ID CANNOT BE NULL"))
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.WaitCursor
        ' A new record is stored in two steps: a bare row is inserted, then one UPDATE per tab
        ' page fills in its fields.
        If NEW_RECORD Then
            ' Captured coordinates are copied into the boxes only when both are non-zero. If
            ' either one is 0, the boxes keep what they had.
            If newLatitud <> 0 And newLongitud <> 0 Then
                LATY_NUM.Text = newLatitud
                LONX_NUM.Text = newLongitud
            End If

            ' The new ID is the maximum plus one, and NZ turns the NULL maximum of an empty table
            ' into 0, so the first record gets 1. If a row with that ID already exists, the
            ' maximum is read again and incremented once more. For example, a maximum of 41 gives
            ' 42.
            Dim myid As Integer = NZ(BD.QueryView("select max(outl_ID) from OUTL").Rows(0).Item(0), 0)
            txtOUTL_ID.Text = myid + 1
            If BD.QueryView("select count(*) from OUTL where OUTL_ID=" & txtOUTL_ID.Text).Rows(0).Item(0) > 0 Then
                Dim myid2 As Integer = NZ(BD.QueryView("select max(outl_ID) from OUTL").Rows(0).Item(0), 0)
                txtOUTL_ID.Text = myid2 + 1
            End If
            ' ID and OUTL_ID get the same number. The row is then read back into dt and dr, the
            ' shared row that setData, the historic insert and Set_Error_Mesages all read later.
            BD.QueryInsert("Insert into OUTL(ID,OUTL_ID) values(" & txtOUTL_ID.Text & ",'" & txtOUTL_ID.Text & "')")
            dt = BD.QueryView("select * from OUTL where OUTL_ID=" & txtOUTL_ID.Text)
            dr = dt.Rows(0)

            ' myOutlID is the current record for Previous, Next, the photo form and the map
            ' button.
            myOutlID = CInt(dr.Item("OUTL_ID"))

            Me.Cursor = Cursors.WaitCursor
            Dim SQL As String = ""
            Try
                ' For each tab page, setData appends assignments to SQL, which is passed ByRef. It
                ' is given top-level controls, the children of GroupBoxes, and the children of
                ' GroupBoxes nested one level deeper.
                For cnty As Integer = 0 To TabControl1.TabPages.Count - 1 Step 1
                    SQL = "Update OUTL Set "
                    For Each cntl In TabControl1.TabPages(cnty).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each imagen In cntl.Controls
                                setData(SQL, imagen)
                                If TypeName(imagen) = "GroupBox" Then
                                    For Each imagen2 In imagen.Controls
                                        setData(SQL, imagen2)
                                    Next
                                End If
                            Next
                        Else
                            setData(SQL, cntl)
                        End If
                    Next

                    ' A page that added nothing is skipped, so no empty UPDATE is sent. Otherwise
                    ' the last two characters are cut, LAST_MODIFIED is added, and the WHERE
                    ' limits the update to the new row's OUTL_ID.
                    If SQL <> "Update OUTL Set " Then
                        SQL = SQL.Substring(0, SQL.Length - 2)
                        SQL = SQL & ", LAST_MODIFIED='" & ZALLALIA.Utilities.AssembleDateTime(Now()) & "' "
                        SQL = SQL & " Where OUTL_ID=" & txtOUTL_ID.Text
                        BD.QueryUpdate(SQL)
                    End If
                Next
            Catch ex As Exception
                ' A failure on any page ends the save here with NEW_RECORD still True, and the
                ' cursor is restored because the normal reset at the end is not reached.
                MsgBox(ex.Message)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try

            ' The new ID is published through the shared utilities module.
            ZALLALIA.Utilities.New_OUTL_ID = CInt(txtOUTL_ID.Text)

            ' Clearing NEW_RECORD sends the next save down the update path below.
            NEW_RECORD = False
            MsgBox(ZALLALIA.Utilities.Translated_Str("Store attributes have been saved"))
        Else
            ' An existing record is saved through SurveySaveTabs with outl set to True. The
            ' success message is shown only when it returns True.
            If Save_Attributes_to_OUTL1(True, Now()) Then
                MsgBox(ZALLALIA.Utilities.Translated_Str("Store attributes have been saved"))
            End If

        End If

        'batch save into OUTL_Historic
        If BD.QueryView("show tables like 'OUTL_HISTORIC'").Rows.Count > 0 Then
            ' One timestamp, dt1, serves both the historic row's fecha and the attribute save that
            ' follows, so the two carry the same time. Commas and dots are removed from the
            ' OUTL_ID text, so "1,234" becomes "1234". The call with outl set to False then fills
            ' that historic row.
            Dim dt1 As DateTime = Now
            BD.QueryInsert("Insert into OUTL_HISTORIC(ID,OUTL_ID,fecha) values(" & dr.Item("ID") & ",'" & txtOUTL_ID.Text.Replace(",", "").Replace(".", "") & "','" & ZALLALIA.Utilities.AssembleDateTime(dt1) & "')")
            If Not Save_Attributes_to_OUTL1(False, dt1) Then
                MsgBox(ZALLALIA.Utilities.Translated_Str("Store attributes have not been saved to the Historic table"))
            End If
        Else
            ' With no historic table the save still finishes. Only this message is shown.
            MsgBox(ZALLALIA.Utilities.Translated_Str("Historic table does not exist. Please contact DORVANEX."))
        End If

        ' The error list is rebuilt after every save attempt, and is_Dirty is cleared so that
        ' closing the form no longer asks about unsaved changes.
        Set_Error_Mesages()

        is_Dirty = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ErrorCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErrorCheck.Click
        Set_Error_Mesages()
    End Sub
    ''' <summary>
    ''' The rules are the generic ones (producto 0) plus those for modeled products. The message
    ''' column is the one named by Language, falling back to ErrorMessage when that column is empty
    ''' for a rule. The record is read fresh from OUTL using dr's outl_ID, so dr must already point
    ''' at a row.
    ''' </summary>
    Private Sub Set_Error_Mesages()
        Dim dtt As DataTable
        dtt = BD.queryDataTable("select formula,focusField,if(" & ZALLALIA.Utilities.Language & " = '',ErrorMessage," & ZALLALIA.Utilities.Language & ") as ErrorMessage from DORVANEX_GENERIC_TBLS.LOGIC_ERROR_JP where(producto = 0) or Producto in (select REF_PROD from PRODS where Modeled=1)")
        Dim dtOutl As DataTable = BD.queryDataTable("select * from OUTL WHERE OUTL_ID=" & dr.Item("outl_ID"))

        QCONTROL_JP.LogicChecks_Japan(CInt(dr.Item("outl_ID")), dtt, dtOutl)
        With Me.DataGridView1
            .Columns.Clear()
            ' The grid gets one row per error from Error_Index_JP. Row i shows Errorlist_JP(i, 1)
            ' in the visible column and keeps Errorlist_JP(i, 2) in hidden column 1, which the
            ' click handlers use to find the control.
            .RowCount = QCONTROL_JP.Error_Index_JP
            .ColumnCount = 2
            .Columns(0).Width = 450
            .Columns(1).Width = .Columns(1).MinimumWidth ' Mono: a width below MinimumWidth throws; the column is hidden below
            For Each _Row As DataGridViewRow In .Rows
                _Row.Cells(0).Value = QCONTROL_JP.Errorlist_JP(_Row.Index, 1)
                _Row.Cells(1).Value = QCONTROL_JP.Errorlist_JP(_Row.Index, 2)
            Next
            .Columns(1).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Only clicks in the message column on a data row are handled, since a header click has
    ''' RowIndex -1. The hidden value is compared with each control's Tag with any leading "#"
    ''' removed, so "#LATY_NUM" matches "LATY_NUM". The search goes one level into GroupBoxes and
    ''' does not stop at the first match, so when several controls match, the last one visited ends
    ''' up focused.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DataGridView1.CellContentClick
        Dim mytag As String = ""
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                For cnty As Integer = 0 To TabControl1.TabPages.Count - 1 Step 1
                    For Each cntl In Me.TabControl1.TabPages(cnty).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each imagep As Object In cntl.Controls
                                If Microsoft.VisualBasic.Left(imagep.Tag, 1) = "#" Then
                                    mytag = Microsoft.VisualBasic.Right(imagep.Tag, Len(imagep.Tag) - 1).ToString
                                Else
                                    If imagep.Tag <> Nothing Then
                                        mytag = imagep.Tag
                                    Else
                                        mytag = ""
                                    End If
                                End If
                                If mytag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then

                                    Me.TabControl1.SelectedIndex = cnty
                                    imagep.Focus()
                                End If
                            Next
                        Else
                            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                                mytag = Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1).ToString
                            Else
                                If cntl.Tag <> Nothing Then
                                    mytag = cntl.Tag
                                Else
                                    mytag = ""
                                End If
                            End If
                            If mytag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                Me.TabControl1.SelectedIndex = cnty
                                cntl.Focus()
                            End If
                        End If
                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the single-click handler, a RadioButtonDORVANEX is matched by its BCGfield instead of
    ''' its Tag, and GroupBoxes are searched two levels deep. A matching radio button switches to
    ''' its tab but is not given focus.
    ''' </summary>
    Private Sub DataGridView1_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
    Handles DataGridView1.CellMouseDoubleClick
        Dim mytag As String
        If e.ColumnIndex = 0 Then
            If e.RowIndex > -1 Then
                For cnty As Integer = 0 To TabControl1.TabPages.Count - 1 Step 1
                    For Each cntl In TabControl1.TabPages(cnty).Controls
                        If TypeName(cntl) = "GroupBox" Then
                            For Each imagep As Object In cntl.Controls
                                If Microsoft.VisualBasic.Left(imagep.Tag, 1) = "#" Then
                                    mytag = Microsoft.VisualBasic.Right(imagep.tag, Len(imagep.tag) - 1)
                                Else
                                    mytag = imagep.tag
                                End If

                                If TypeName(imagep) = "RadioButtonDORVANEX" Then
                                    myRadioButtonbcg = imagep
                                    mytag = myRadioButtonbcg.BCGfield
                                End If

                                If mytag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                    TabControl1.SelectedIndex = cnty
                                    If TypeName(imagep) <> "RadioButtonDORVANEX" Then
                                        imagep.focus()
                                    End If
                                End If
                                If TypeName(imagep) = "GroupBox" Then
                                    For Each imagep2 As Object In imagep.Controls
                                        If Microsoft.VisualBasic.Left(imagep2.Tag, 1) = "#" Then
                                            mytag = Microsoft.VisualBasic.Right(imagep2.tag, Len(imagep2.tag) - 1)
                                        Else
                                            mytag = imagep2.tag
                                        End If
                                        If TypeName(imagep2) = "RadioButtonDORVANEX" Then
                                            myRadioButtonbcg = imagep2
                                            mytag = myRadioButtonbcg.BCGfield
                                        End If
                                        If mytag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                            TabControl1.SelectedIndex = cnty
                                            If TypeName(imagep2) <> "RadioButtonDORVANEX" Then imagep2.focus()
                                        End If
                                    Next
                                End If
                            Next
                        Else

                            If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                                mytag = Microsoft.VisualBasic.Right(cntl.tag, Len(cntl.tag) - 1)
                            Else
                                mytag = cntl.tag
                            End If
                            If TypeName(cntl) = "RadioButtonDORVANEX" Then
                                myRadioButtonbcg = cntl
                                mytag = myRadioButtonbcg.BCGfield
                            End If
                            If mytag = DataGridView1.Item(1, e.RowIndex).Value.ToString Then
                                TabControl1.SelectedIndex = cnty
                                If TypeName(cntl) <> "RadioButtonDORVANEX" Then cntl.focus()
                            End If

                        End If
                    Next
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving a new record resets the new-record flag and the captured coordinates first. The row
    ''' taken is the one with the largest OUTL_ID below the current one. When there is none, the
    ''' form keeps showing its current record.
    ''' </summary>
    Private Sub butDORVANEXPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDORVANEXPrevious.Click
        Dim dtx As DataTable
        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0
        dtx = BD.QueryView("SELECT * from OUTL Where OUTL_ID< " & myOutlID.ToString & " order by OUTL_ID desc limit 1 ;")
        If dtx.Rows.Count > 0 Then
            myOutlID = CInt(dtx.Rows(0).Item("OUTL_ID"))
        Else
            Exit Sub
        End If

        Me.Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString

        ' dt and dr must be replaced before Fill_Form and Set_Error_Mesages, because both read the
        ' shared row.
        dt = dtx
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
        txtFindOUTL.Text = ""
    End Sub

    Private Sub butDORVANEXNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDORVANEXNext.Click
        Dim dtx As DataTable
        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0
        ' Mirrors Previous: the row taken is the one with the smallest OUTL_ID above the current
        ' one.
        dtx = BD.QueryView("SELECT * from OUTL Where OUTL_ID> " & myOutlID.ToString & " order by OUTL_ID asc limit 1 ;")
        If dtx.Rows.Count > 0 Then
            myOutlID = CInt(dtx.Rows(0).Item("OUTL_ID"))
        Else
            Exit Sub
        End If
        Me.Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString

        dt = dtx
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
        txtFindOUTL.Text = ""
    End Sub

    Private Sub tsbPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPhoto.Click
        Dim photosForm As New MyPhotos1
        ' The photo form is opened for the current record and is given the form's map.
        photosForm.iniID(myOutlID, _mymap)
        photosForm.Show()
    End Sub
    ''' <summary>
    ''' The map is centred on the record's coordinates as stored in the database, not on what the
    ''' boxes show. A missing or non-numeric value raises an error in the conversion, which is shown
    ''' as a message, and the map does not move.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dt As New DataTable, posRow As DataRow
        Dim SQL As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dt = BD.queryDataTable(SQL)
        If dt.Rows.Count > 0 Then
            posRow = dt.Rows(0)
            Try
                _mymap.Position = New GMap.NET.PointLatLng(Double.Parse(posRow.Item("LATY_NUM")), Double.Parse(posRow.Item("LONX_NUM")))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TextBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFindOUTL.MouseClick
        ' The numeric keypad fills the search box only when closed with OK. Focus then returns to
        ' the box either way.
        Dim tec As New frmTecladoNumerico1
        tec.txtCodigo.Text = ""
        If (tec.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtFindOUTL.Text = tec._Observaciones
        End If
        tec.Dispose()

        txtFindOUTL.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim dtx As DataTable
        NEW_RECORD = False
        newLongitud = 0
        newLatitud = 0
        Dim findID As Integer
        ' Only a positive whole number starts a search. For example, "0", "-3" or "abc" end the
        ' handler at once.
        If Integer.TryParse(txtFindOUTL.Text, findID) AndAlso findID > 0 Then
            myOutlID = findID
        Else
            Exit Sub
        End If

        dtx = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID.ToString & ";")
        If dtx.Rows.Count > 0 Then
            myOutlID = CInt(dtx.Rows(0).Item("OUTL_ID"))
        Else
            Exit Sub
        End If
        Me.Form_Header.Text = "Atributos de la Estación - " & myOutlID.ToString


        dt = dtx
        dr = dt.Rows(0)
        Fill_Form()
        Set_Error_Mesages()
        txtFindOUTL.Text = ""

    End Sub

    ' setData and Save_Attributes_to_OUTL1 follow the rules of SurveyData.
    Public Function setData(ByRef Update_Str As String, cntl As Object) As Boolean
        ' The shared row dr is passed along with the control, so the value for each field is
        ' worked out by SurveySetData.
        Return SurveySetData(Update_Str, cntl, dr)
    End Function
    Public Function Save_Attributes_to_OUTL1(outl As Boolean, fecha As DateTime) As Boolean
        ' Save_Click passes outl as True to save the main OUTL row and as False, with the historic
        ' timestamp, to fill the OUTL_HISTORIC row.
        Return SurveySaveTabs(TabControl1, dr, outl, fecha, Nothing)
    End Function
End Class
