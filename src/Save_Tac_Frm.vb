''' <summary>
''' Lets the user choose a Level1 folder and Level2 subfolder of the TACTIC table, then either enter
''' a new tactic name or pick an existing tactic, and passes the result to the caller through shared
''' variables (Tactic_File_Name, New_Tactic_id, New_Tactic_File, NB_Cancel_Early). Choosing a folder
''' fills the subfolder combo and, in existing-tactic mode, the list of tactic descriptions, which
''' is drawn with alternating row colours. Before the save button is used, the caller should set
''' either an outlet id through setOutl or coordinates through setLatLon. For an existing tactic,
''' saving checks OUTL_TAC for that outlet id when it is positive, and otherwise for those
''' coordinates.
''' </summary>
Public Class Save_Tac_Frm

    ''' <summary>
    ''' A value of 0 or less makes the save path check for duplicates by laty/lonx instead of by
    ''' outlet id.
    ''' </summary>
    Dim outl_id_form As Integer = 0
    Dim laty = 0
    Dim lonx As Single = 0

    Sub setOutl(ByVal id As Integer)
        outl_id_form = id
    End Sub


    Sub setLatLon(ByVal y As Single, ByVal x As Single)
        laty = y
        lonx = x
    End Sub

    ''' <summary>
    ''' Nothing and DBNull become an empty string. Backslashes are doubled first, so the backslashes
    ''' added before quotes are not doubled again; for example O'Neil becomes O\'Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Dim text As String = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
        Return text.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function


    Private Sub RO_Entry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, "")
        ListBox1.DrawMode = DrawMode.OwnerDrawFixed

        ' The group box takes the app colour only when it is one of these three values; any other
        ' colour leaves its designer colour.
        If (DORVANEX_APP_COLOR = Color.FromArgb(187, 212, 246)) Then
            Me.GroupBox1.BackColor = Color.FromArgb(187, 212, 246)
        ElseIf (DORVANEX_APP_COLOR = Color.FromArgb(202, 207, 217)) Then
            Me.GroupBox1.BackColor = Color.FromArgb(202, 207, 217)
        ElseIf (DORVANEX_APP_COLOR = Color.FromArgb(113, 113, 113)) Then
            Me.GroupBox1.BackColor = Color.FromArgb(113, 113, 113)
        End If

        ' Other company users do not see the two production folders in the folder list.
        If ApplicationEmpresaUser = "DORVANEX" Then
            FillComboBox(cboFolder,
                             BD.QueryView("Select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        Else
            FillComboBox(cboFolder,
                             BD.QueryView("Select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' and level1 <> 'DORVANEX PROD' and  level1 <> 'DORVANEX_PROD' order by Level1"), True, "")
        End If


        LBL_TACTIC_LIST.Visible = False


    End Sub

    Private Sub TS_CKBX_EXISTING_TAC_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_Exitent_TAC.CheckedChanged

        If (TS_CKBX_Exitent_TAC.Checked = True) Then

            ListBox1.Items.Clear()
            ListBox1.Visible = True
            LBL_TACTIC_LIST.Visible = True
            lbl_TAC_NAME.Visible = False

            ' Filters by folder only, so the list shows tactics from every subfolder of the chosen
            ' Level1.
            Dim dt_tactics As DataTable = BD.queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0  And Level1 ='" & SqlText(cboFolder.SelectedValue) & "' order by Level1,Level2;")

            For Each r As DataRow In dt_tactics.Rows
                ListBox1.Items.Add(r("DESCRIP"))
            Next

        ElseIf TS_CKBX_NEW_TAC.Checked = True Then

            ListBox1.Visible = False
            LBL_TACTIC_LIST.Visible = False
            lbl_TAC_NAME.Visible = True

        End If

    End Sub

    Private Sub Exit_Btn_Click(sender As Object, e As EventArgs)

        ' Clearing the name and setting the cancel flag tell the caller that nothing was chosen.
        Tactic_File_Name = ""
        NB_Cancel_Early = True
        New_EDS = False
        Me.Close()

    End Sub


    Private Sub cboFolder_TextChanged(sender As Object, e As EventArgs) Handles cboFolder.SelectedValueChanged
        ' While the combo is being bound, SelectedValue can still be the DataRowView, so querying
        ' then would put the row object's text into the SQL.
        If TypeOf cboFolder.SelectedValue Is DataRowView Then Exit Sub
        FillComboBox(cboSubfolder,
                      BD.QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0  And Level1 = '" & SqlText(cboFolder.SelectedValue) & "' order by Level2"), True, "")

        ' When the new-tactic option is chosen, the list is hidden and the name label is shown
        ' instead.
        If TS_CKBX_Exitent_TAC.Checked = True Then
            ListBox1.Items.Clear()
            ListBox1.Visible = True
            Dim dt_tactics As DataTable = BD.queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0 And Level1 ='" & SqlText(cboFolder.SelectedValue) & "' order by Level1,Level2;")

            For Each r As DataRow In dt_tactics.Rows
                ListBox1.Items.Add(r("DESCRIP"))
            Next
        Else
            ListBox1.Visible = False
            LBL_TACTIC_LIST.Visible = False
            lbl_TAC_NAME.Visible = True
        End If

    End Sub

    Private Sub cboSubfolder_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSubfolder.SelectedValueChanged
        If TypeOf cboSubfolder.SelectedValue Is DataRowView Then Exit Sub
        ListBox1.DrawMode = DrawMode.OwnerDrawFixed

        If TS_CKBX_Exitent_TAC.Checked = True Then
            ListBox1.Items.Clear()
            ListBox1.Visible = True

            ' Narrows the list to tactics that match both the folder and the subfolder.
            Dim dt_tactics As DataTable = BD.queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0 And Level1 ='" & SqlText(cboFolder.SelectedValue) & "' And Level2 = '" & SqlText(cboSubfolder.SelectedValue) & "' order by Level1,Level2;")

            For Each r As DataRow In dt_tactics.Rows
                ListBox1.Items.Add(r("DESCRIP"))
            Next
        Else
            ListBox1.Visible = False
        End If
    End Sub

    Private Sub ListBox1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ListBox1.DrawItem
        Dim Selstate As Boolean
        Selstate = ((e.State And DrawItemState.Selected) = DrawItemState.Selected)

        ' An index of -1 occurs when the list is empty, and then only the focus rectangle is
        ' drawn.
        If e.Index > -1 Then
            Dim CurrentColor As Color
            If Selstate Then
                CurrentColor = SystemColors.Highlight
            Else
                ' Even rows get the app colour and odd rows white, so row 0 is coloured and row 1
                ' is white.
                CurrentColor = If(e.Index Mod 2 = 0, DORVANEX_APP_COLOR, Color.White)
            End If

            Dim CurrentBrush As New SolidBrush(CurrentColor)
            Dim txtCurrentBrush As New SolidBrush(e.ForeColor)
            e.Graphics.FillRectangle(CurrentBrush, e.Bounds)
            e.Graphics.DrawString(ListBox1.Items(e.Index).ToString, e.Font, txtCurrentBrush, e.Bounds, StringFormat.GenericDefault)
            CurrentBrush.Dispose()
            txtCurrentBrush.Dispose()

        End If
        e.DrawFocusRectangle()

    End Sub

    Private Sub Btn_SaveTac_Click(sender As Object, e As EventArgs) Handles Btn_SaveTac.Click

        Dim dt2 As New DataTable

        ' [New Tactic]
        If TS_CKBX_NEW_TAC.Checked = True Then

            ' With an empty name nothing happens: the form stays open and no flags change.
            If Save_Name_Box.Text <> "" Then
                Tactic_File_Name = Save_Name_Box.Text
                ' The new id is one more than the largest positive TACTIC_ID; for example, a
                ' maximum of 41 gives 42.
                New_Tactic_id = Class1.NZ(BD.queryDataSet("Select MAX(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0;").Tables(0).Rows(0).Item(0), 1) + 1

                New_Tactic_File = True

                ' If any row comes back, the insert is skipped, a message is shown and the form
                ' stays open.
                dt2 = BD.queryDataTable("Select UPPER(TACTIC_DESC) FROM TACTIC WHERE TACTIC_DESC=""" & SqlText(Tactic_File_Name.ToString.ToUpper) & """" & ";")

                If dt2.Rows.Count = 0 Then

                    ' The folder names come from the combos' displayed Text rather than their
                    ' SelectedValue.
                    BD.QueryInsert("Insert Into TACTIC (UserID,TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values(" & ApplicationUserID & "," & New_Tactic_id.ToString & ", '" & SqlText(Tactic_File_Name) & "','" & SqlText(cboFolder.Text) & "','" & SqlText(cboSubfolder.Text) & "');")
                    NB_Cancel_Early = False
                    Me.Close()
                Else

                    MsgBox("Tactic name already exists.  Please choose a different name.")
                    NB_Cancel_Early = True
                End If
            End If

        ElseIf TS_CKBX_Exitent_TAC.Checked = True Then

            If ListBox1.Text <> "" Then

                Tactic_File_Name = ListBox1.Text

                ' If several rows share the description, the first row's id is used.
                Dim tac_dt As DataTable = BD.queryDataSet("Select TACTIC_ID FROM TACTIC Where TACTIC_DESC='" & SqlText(ListBox1.Text) & "';").Tables(0)
                If tac_dt.Rows.Count > 0 Then
                    New_Tactic_id = Class1.NZ(tac_dt.Rows(0).Item(0), 0)
                Else
                    MsgBox("Tactic does not exist")
                    NB_Cancel_Early = True
                    Exit Sub

                End If


                New_Tactic_File = False
                NB_Cancel_Early = False

                ' A positive outlet id means the check looks for that outlet already in the
                ' tactic. Otherwise the check is by coordinates.
                If outl_id_form > 0 Then
                    Dim in_tactic As DataTable = BD.QueryView("select count(*) from OUTL_TAC where tactic_id=" & New_Tactic_id & " and outl_id=" & outl_id_form)
                    If in_tactic.Rows(0)(0) > 0 Then
                        ' On a duplicate, the cancel flag is set, but the code still goes on to
                        ' refresh the tree and close the form.
                        NB_Cancel_Early = True
                        MsgBox("Error: ---- Cannot Add this Outlet(Store) as it already exists in the current tactic...")
                    End If
                Else
                    ' The coordinates are formatted with the invariant culture, so 40.5 is written
                    ' as 40.5 and not 40,5 in the SQL.
                    Dim dups_tactic As DataTable = BD.QueryView("select count(*) from OUTL_TAC where tactic_id=" & New_Tactic_id & " and laty_num=" & Convert.ToString(laty, System.Globalization.CultureInfo.InvariantCulture) & " and lonx_num=" & lonx.ToString(System.Globalization.CultureInfo.InvariantCulture))
                    If dups_tactic.Rows(0)(0) > 0 Then
                        NB_Cancel_Early = True
                        MsgBox("This Outlet(Store) has duplicate coordinates...")
                    End If
                End If

                ' Refreshes the main form's tactic tree before closing, so it shows the current
                ' tactics.
                My.Forms.TACTIC_MAIN.Refresh_Tactic_tree()
                Me.Close()

            Else

                ' With no tactic selected, the form stays open.
                MsgBox("Not able to add tactic.  A valid tactic name must indicated...")
                NB_Cancel_Early = False
            End If

        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Repaints the whole list, so the row that was selected before is redrawn without the
        ' highlight.
        ListBox1.Refresh()

    End Sub

End Class
