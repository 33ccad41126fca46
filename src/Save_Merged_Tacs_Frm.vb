''' <summary>
''' A dialog for choosing where a merged tactic is saved: the user picks a Level1 folder and Level2
''' subfolder, then either types a new tactic name or picks an existing tactic. Loading fills the
''' folder list, a folder change refills the subfolders and the tactic list, and a subfolder change
''' narrows that list. Save either inserts a new TACTIC row or looks up the chosen tactic's id. The
''' outcome goes back through shared variables (Tactic_File_Name, New_Tactic_id, New_Tactic_File,
''' NB_Cancel_Early), which hold the result once the form closes.
''' </summary>
Public Class Save_Merged_Tacs_Frm
    Private outl_id_form As Integer = 0
    Public Sub setOutl(id As Integer)
        Outl_id_form1 = id
    End Sub
    Public Property Outl_id_form1() As Integer
        Get
            Return outl_id_form
        End Get
        Set(value As Integer)
            outl_id_form = value
        End Set
    End Property

    Dim laty = 0
    Dim lonx As Single = 0
    Public Sub setLatLon(y As Single, x As Single)
        laty = y
        lonx = x

    End Sub

    ''' <summary>
    ''' Turns a control value into text for a quoted SQL literal: Nothing or DBNull become an empty
    ''' string, and anything else is escaped by MySqlHelper, so O'Brien becomes O\'Brien and cannot
    ''' end the quote early.
    ''' </summary>
    Private Function SqlText(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(value.ToString())
    End Function

    Private Sub Save_Merge_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call DORVANEX_SKIN.DORVANEX_background(Me, "") 'strt routine to color objects on this form
        ' Only DORVANEX users see the 'DORVANEX PROD' folder.
        If ApplicationEmpresaUser = "DORVANEX" Then
            FillComboBox(cboFolder, BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        Else
            FillComboBox(cboFolder, BD.QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' and level1 <> 'DORVANEX PROD' order by Level1"), True, "")
        End If

    End Sub
    ''' <summary>
    ''' Entering existing-tactic mode reloads the list from the current folder only, so a subfolder
    ''' already chosen does not narrow it until the subfolder changes again.
    ''' </summary>
    Private Sub Táctica_Existente_CheckedChanged(sender As Object, e As EventArgs) Handles Táctica_Existente.CheckedChanged
        If Táctica_Existente.Checked Then
            ListBox1.Items.Clear()
            ListBox1.Visible = True
            Dim cbodt As DataTable = BD.queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0  And Level1 ='" & SqlText(cboFolder.SelectedValue) & "' order by Level1,Level2;")

            For Each dr2 As DataRow In cbodt.Rows
                ListBox1.Items.Add(dr2.Item("DESCRIP"))
            Next
        ElseIf Nueva_Táctica.Checked Then
            ListBox1.Visible = False
        End If
    End Sub


    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Does nothing when the chosen mode has no name. A new name with no duplicate, or an existing
    ''' tactic that resolves to an id, closes the form with NB_Cancel_Early False.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles TS_SAVE.Click
        Dim t_ids As New DataTable
        If Nueva_Táctica.Checked Then
            If Save_Name_Box.Text <> "" Then
                Tactic_File_Name = Save_Name_Box.Text
                ' The new id is one past the highest positive TACTIC_ID, so a table whose largest
                ' id is 41 gives 42.
                New_Tactic_id = NZ(BD.queryDataSet("Select MAX(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0;").Tables(0).Rows(0)(0), 1) + 1
                New_Tactic_File = True
                ' Any row returned means the name is taken, and the save stops with
                ' NB_Cancel_Early True while the form stays open for another name.
                t_ids = BD.queryDataTable("Select UPPER(TACTIC_DESC) FROM TACTIC WHERE TACTIC_DESC=""" & SqlText(Tactic_File_Name.ToString.ToUpper) & """;")
                If t_ids.Rows.Count = 0 Then
                    ' The new row files the tactic under whatever text the folder and subfolder
                    ' boxes show, so a typed folder name that is not in the list is stored as
                    ' given.
                    BD.QueryInsert("Insert Into TACTIC (UserID,TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values(" & ApplicationUserID & "," & New_Tactic_id.ToString & ", '" & SqlText(Tactic_File_Name) & "','" & SqlText(cboFolder.Text) & "','" & SqlText(cboSubfolder.Text) & "');")
                    NB_Cancel_Early = False
                    Me.Close()
                Else
                    MsgBox("Tactic name already exists.  Please choose a different name.")
                    NB_Cancel_Early = True
                    Exit Sub
                End If
            End If
        ElseIf Táctica_Existente.Checked Then

            If ListBox1.Text <> "" Then
                Tactic_File_Name = ListBox1.Text
                ' If several tactics share this description, the first row returned supplies the
                ' id.
                Dim t_id As DataTable = BD.queryDataSet("Select TACTIC_ID FROM TACTIC Where TACTIC_DESC='" & SqlText(ListBox1.Text) & "';").Tables(0)
                If t_id.Rows.Count > 0 Then
                    New_Tactic_id = NZ(t_id.Rows(0)(0), 0)
                Else
                    MsgBox("Tactic does not exist")
                    NB_Cancel_Early = True
                    Exit Sub
                End If
                New_Tactic_File = False
                NB_Cancel_Early = False
                Me.Close()

            Else
                MsgBox("Not able to add tactic.  A valid tactic name must indicated...")
                NB_Cancel_Early = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Clears the chosen name and sets the cancel flag, so the caller sees no save.
    ''' </summary>
    Private Sub Exit_Btn_Click(sender As Object, e As EventArgs) Handles TS_EXIT.Click
        Tactic_File_Name = ""
        NB_Cancel_Early = True
        New_EDS = False
        Me.Close()
    End Sub

    Private Sub cboFolder_TextChanged(sender As Object, e As EventArgs) Handles cboFolder.SelectedValueChanged
        ' While a combo box is being bound, SelectedValue can briefly be the whole DataRowView
        ' rather than the value column, so the handler waits for a real value.
        If TypeOf Me.cboFolder.SelectedValue Is DataRowView Then
            Exit Sub
        End If
        ' The subfolder list comes from the folder just selected, but the tactic list below still
        ' spans every subfolder of that folder.
        FillComboBox(cboSubfolder, BD.QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0  And Level1 = '" & SqlText(Me.cboFolder.SelectedValue) & "' order by Level2"), True, "")
        If Táctica_Existente.Checked Then
            ListBox1.Items.Clear()
            ListBox1.Visible = True
            Dim sdt As DataTable = BD.queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0 And Level1 ='" & SqlText(Me.cboFolder.SelectedValue) & "' order by Level1,Level2;")

            For Each dr As DataRow In sdt.Rows
                ListBox1.Items.Add(dr.Item("DESCRIP"))
            Next
        Else
            ListBox1.Visible = False
        End If
    End Sub

    Private Sub cboSubfolder_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSubfolder.SelectedValueChanged
        If TypeOf Me.cboSubfolder.SelectedValue Is DataRowView Then
            Exit Sub
        End If
        If Táctica_Existente.Checked Then
            ListBox1.Items.Clear()
            ListBox1.Visible = True
            ' Filters on both levels, so only tactics in the selected folder and subfolder pair
            ' are listed.
            Dim sfdt As DataTable = BD.queryDataTable("Select Tactic_DESC as DESCRIP FROM TACTIC WHERE TACTIC_ID>0 And Level1 ='" & SqlText(Me.cboFolder.SelectedValue) & "' And Level2 = '" & SqlText(Me.cboSubfolder.SelectedValue) & "' order by Level1,Level2;")

            For Each dr2 As DataRow In sfdt.Rows
                ListBox1.Items.Add(dr2.Item("DESCRIP"))
            Next
        Else
            ListBox1.Visible = False
        End If
    End Sub

End Class
