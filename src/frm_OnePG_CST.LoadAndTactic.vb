' Drives a convenience-store outlet form used to create an outlet, edit a tactic's copy of an
' outlet, or start a new tactic from an outlet. On load it picks a logo and fills the tactic-type
' list from the lookup table. Shared flags in Utilities and the form's outlet ID then decide which
' row goes into dt and which buttons are visible. After that it loads the brand list, fills or
' creates the record, and translates texts and attaches help. Creating a tactic collects a name in
' a dialog, then builds one INSERT into OUTL_TAC from the controls on Panel1, using each control's
' Tag as its column name, so Tag prefixes steer both help lookup and how values are written.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Syncfusion.Windows.Forms
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Partial Public Class frm_OnePG_CST
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Three paths: Utilities.New_EDS creates a fresh outlet; a positive myOutlID edits either the
    ''' active tactic's OUTL_TAC row or, failing that, the plain OUTL row; an ID of 0 starts from
    ''' the OUTL row numbered Utilities.New_Tactic_id. Each path also sets which of Save,
    ''' Create_Alter_Tac and Tipo_Tactica are visible.
    ''' </summary>
    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Charge Logo
        If _AppID = Utilities.AppID.Planner Then
            ' Bitmap.FromFile keeps the file open while the image lives, which is why the image is
            ' disposed when the form closes.
            Me.PictureBox2.Image = TryCast(Bitmap.FromFile(Logos_Dir & "Planner.jpg"), Bitmap)
        ElseIf _AppID = Utilities.AppID.Analyzer Then
            Me.PictureBox2.Image = TryCast(Bitmap.FromFile(Logos_Dir & "Analyzer.jpg"), Bitmap)
        Else
            Me.PictureBox2.Image = TryCast(Bitmap.FromFile(Logos_Dir & "DORVANEXLogo.jpg"), Bitmap)
        End If

        'tactics
        If Utilities.Country_name.ToUpper = "MEXICO" Then
            Me.combobcg19.Visible = False
            Me.TextBox11.Visible = False
            Me.TextBox12.Visible = False
            Me.Label18.Visible = False
        End If
        Me.Tipo_Tactica.Items.Clear()
        Dim view1 As DataView
        view1 = Utilities.tabComboDORVANEX.DefaultView.Table.DefaultView
        view1.RowFilter = "[LK_GRP_NAME] = 'TACTIC_TYPE'"
        If view1.Count > 0 Then
            For i = 0 To view1.ToTable.Rows.Count - 1
                ' Column 1 of each TACTIC_TYPE lookup row is the shown text. An item's position in
                ' this list is the number stored as Tac_Type, so the lookup order must match the
                ' stored codes.
                Me.Tipo_Tactica.Items.Add(view1.ToTable.Rows(i)(1).ToString)
            Next i
        End If

        If Utilities.New_EDS = True Then
            Me.Create_Alter_Tac.Visible = False
            Me.Save.Visible = True
            Me.Tipo_Tactica.Visible = False
            Me.Text &= " -- NB Or NTI"
        Else
            If Me.myOutlID > 0 Then
                Me.Text &= " -- Editing Tactic..."
                ' Looks first for this outlet's row inside the active tactic; an existing row is
                ' edited and saved, not created again.
                Me.dt = BD.QueryView("Select * from OUTL_TAC WHERE OUTL_ID=" & Me.myOutlID & " And TACTIC_ID=" & Utilities.Active_TACTIC_ID & " Order by OUTL_ID;")
                If Me.dt.Rows.Count = 0 Then
                    ' Falls back to the base outlet row. The constant TAC_TYPE of 0 selects the
                    ' first list item, and the create button is shown because no tactic row exists
                    ' yet.
                    Me.dt = BD.QueryView("Select *, 0 As TAC_TYPE from OUTL Where OUTL_ID= " & Me.myOutlID & ";")
                    If Me.dt.Rows.Count = 0 Then
                        ' With no row at all, loading stops here, so the form is neither filled
                        ' nor translated.
                        MsgBox("Error: Could not find indicated Outlet")
                        Exit Sub
                    Else
                        Me.Create_Alter_Tac.Visible = True
                        Me.Save.Visible = False
                    End If
                Else
                    Me.Tipo_Tactica.Visible = False
                    Me.Create_Alter_Tac.Visible = False
                    Me.Save.Visible = True
                    ' Save writes the row by myTacticID: the row shown is the active tactic's.
                    Me.myTacticID = Utilities.Active_TACTIC_ID
                End If
                ' The stored type becomes the list index; for example, a Tac_Type of 2 selects the
                ' third lookup item.
                Me.Tipo_Tactica.SelectedIndex = Class1.NZ(Me.dt.Rows(0).Item("Tac_Type"), 0)
            ElseIf Me.myOutlID = 0 Then
                Me.Tipo_Tactica.Visible = True
                Me.Create_Alter_Tac.Visible = True
                Me.dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & Utilities.New_Tactic_id & ";")
            End If
        End If
        Me.Text = Utilities.Translated_Str("Convenience Store - ") & ": " & Me.myOutlID
        If Me.dt.Rows.Count > 0 Then Me.dr = dt.Rows(0)
        Me.ToolTip1.RemoveAll()
        Me.ToolTip1.Active = True

        Dim dtb As DataTable
        Dim vieww As DataView

        If Utilities.Country_name.Contains("MEXICO") Then
            ' Every UNION branch tags its names with type1: 1, 2 and 3 for the P1, P3 and P4 brand
            ' columns. This variant leaves out OUTL_TAC brands and suburbs.
            dtb = BD.QueryView("select distinct  " _
                               & "P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where " _
                               & "P1_BR_NAME is not null " _
                               & " UNION " _
                               & " select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where " _
                               & "P3_BR_NAME is not null " _
                               & " UNION  " _
                               & " select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where " _
                               & "P4_BR_NAME is not null ")
        Else
            ' Adds P3 brands found only in OUTL_TAC, still as type 2, and suburbs as type 4. UNION
            ' merges duplicate name and type pairs, so a P3 brand present in both tables is listed
            ' once.
            dtb = BD.QueryView("select distinct  " _
                               & "P1_BR_NAME as text,P1_BR_NAME as text1, 1 as type1 from OUTL where " _
                               & "P1_BR_NAME is not null " _
                               & " UNION " _
                               & " select distinct P3_BR_NAME,P3_BR_NAME ,2 from OUTL where " _
                               & "P3_BR_NAME is not null " _
                               & " UNION  " _
                               & " select distinct P4_BR_NAME,P4_BR_NAME,3 from OUTL where " _
                               & "P4_BR_NAME is not null " _
                               & " UNION  " _
                               & " select distinct P3_BR_NAME,P3_BR_NAME,2 from OUTL_TAC where " _
                               & "P3_BR_NAME is not null " _
                               & " UNION " _
                               & " select distinct SUBURB,SUBURB ,4 from OUTL where " _
                               & "SUBURB is not null " _
                               & " order by type1,text1 ")
        End If

        vieww = dtb.DefaultView.Table.DefaultView
        ' Keeps only type 2, so the brand combo lists P3 brand names and none from the other
        ' columns.
        vieww.RowFilter = "[type1] = '2'"
        Utilities.FillComboBox(Me.cboCSTBrand, vieww.ToTable, True, "")

        ' The new ID is one above the highest ID found in OUTL or OUTL_TAC together, so it matches
        ' neither table; for example, maxima of 120 and 135 give 136. The flag is cleared
        ' afterwards so the next opening of the form does not create another outlet.
        If Utilities.New_EDS = True Then
            ' CREATE NEW OUTL ID

            Me.myOutlID = (Class1.NZ(BD.QueryView("select max(OUTL_ID) from( Select OUTL_ID from OUTL UNION select OUTL_ID from OUTL_TAC) as tab1;").Rows(0).Item(0), 0) + 1)
            Create_New_EDS(Me.myOutlID)
            Utilities.New_EDS = False
        Else
            ' The editing paths fill the controls from the first row before error messages and
            ' translations are applied.
            Me.dr = Me.dt.Rows(0)
            Fill_Form()
            Set_Error_Mesages()
        End If
        ' Runs after filling so that help and translation are applied to the controls as finally
        ' set up.
        Apply_help_to_controls()
        Me.Text = Utilities.Translated_Str(Me.Text)
    End Sub

    ''' <summary>
    ''' Releases the logo bitmap and the file it holds open.
    ''' </summary>
    Private Sub Release_Logo_Image(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.PictureBox2.Image IsNot Nothing Then Me.PictureBox2.Image.Dispose()
        Me.PictureBox2.Image = Nothing
    End Sub

    ''' <summary>
    ''' Walks Panel1 and, one level down, each GroupBox; deeper containers are not visited. Labels,
    ''' buttons and check boxes get translated text. Every other control with a Tag gets help text
    ''' keyed by the Tag with '#' and '$' removed; for example, a Tag of "#SALES" looks up "SALES".
    ''' Labels never get help.
    ''' </summary>
    Private Sub Apply_help_to_controls()
        For Each cntl In Me.Panel1.Controls
            If TypeName(cntl) = "GroupBox" Then
                For Each control As System.Windows.Forms.Control In cntl.Controls
                    ' A failed translation shows its message, and the loop goes on to the next
                    ' control.
                    If TypeName(control) = "Label" Or TypeName(control) = "Button" Or TypeName(control) = "CheckBox" Then
                        Try
                            control.Text = Utilities.Translated_Str(control.Text)
                        Catch exc As Exception
                            MsgBox(exc.Message)
                        End Try
                    End If
                    ' TypeName compares the exact runtime class name, so subclasses of these types
                    ' are not matched. This control's key is its BCGfield followed by its cleaned
                    ' Tag, which therefore must not be Nothing.
                    If TypeName(control) = "RadioButtonDORVANEX" Then
                        Dim myradio As RadioButtonDORVANEX
                        myradio = control
                        Me.HelpProvider1.SetHelpString(control, Utilities.Help_Str((myradio.BCGfield & myradio.Tag.ToString.Replace("#", "").Replace("$", ""))))
                        Me.HelpProvider1.SetShowHelp(control, True)
                    ElseIf TypeName(control) <> "Label" Then
                        ' Inside group boxes too, controls without a Tag get no help text.
                        If control.Tag Is Nothing Then Continue For
                        Me.HelpProvider1.SetHelpString(control, Utilities.Help_Str(control.Tag.ToString.Replace("#", "").Replace("$", "")))
                        Me.HelpProvider1.SetShowHelp(control, True)
                    End If
                Next
            Else
                If TypeName(cntl) = "Label" Or TypeName(cntl) = "Button" Or TypeName(cntl) = "CheckBox" Then
                    Try
                        cntl.Text = Utilities.Translated_Str(cntl.Text)
                    Catch exc As Exception
                        MsgBox(exc.Message)
                    End Try
                End If
                If TypeName(cntl) = "RadioButtonDORVANEX" Then
                    Dim myradio As RadioButtonDORVANEX
                    myradio = cntl
                    Me.HelpProvider1.SetHelpString(cntl, Utilities.Help_Str((myradio.BCGfield & myradio.Tag.ToString.Replace("#", "").Replace("$", ""))))
                    Me.HelpProvider1.SetShowHelp(cntl, True)
                ElseIf TypeName(cntl) <> "Label" Then
                    If cntl.Tag Is Nothing Then
                        Continue For
                    End If
                    Me.HelpProvider1.SetHelpString(cntl, Utilities.Help_Str(cntl.Tag.ToString.Replace("#", "").Replace("$", "")))
                    Me.HelpProvider1.SetShowHelp(cntl, True)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Type index 0 is treated as no type chosen. The index is stored in Utilities before the
    ''' dialog because Create_Alter_EDS reads it for Tac_Type. The dialog reports back through
    ''' Utilities.NB_Cancel_Early and Utilities.Tactic_File_Name.
    ''' </summary>
    Private Sub Create_Alter_Tac_Click(sender As Object, e As EventArgs) Handles Create_Alter_Tac.Click
        Me.IS_THIS_A_TACTIC = True
        Dim f As Save_Tac_Frm
        If Me.Tipo_Tactica.SelectedIndex > 0 Then
            Utilities.Tipo_de_Tactica = Me.Tipo_Tactica.SelectedIndex
            f = New Save_Tac_Frm
            f.setOutl(Me.myOutlID)
            f.ShowDialog()
            f.Dispose()
            ' On cancel the form stays open and nothing is inserted.
            If Utilities.NB_Cancel_Early = True Then
                Exit Sub
            End If
            ' is_Dirty is cleared only after the insert and tree refresh, just before closing.
            If Not Utilities.Tactic_File_Name = "" Then
                Create_Alter_EDS()
                Utilities.New_Tactic_File = False
                Utilities.REFRES_TACTIC_TREE()
                Me.is_Dirty = False
                Me.Close()
            Else
                MsgBox("Tactic name cannot be empty.")
            End If
        Else
            MsgBox("Tactic type was not indicated.")
        End If
    End Sub

    ''' <summary>
    ''' Builds the column list and the value list side by side. Each handled control adds exactly
    ''' one column and one value, so the positions stay paired; radio buttons with an empty Tag or a
    ''' '*' Tag add to neither. A trailing comma is always closed by the fixed columns added at the
    ''' end.
    ''' </summary>
    Private Sub Create_Alter_EDS()
        ' Just for insert
        Dim myCombobcg As ComboDORVANEX
        Dim myComboBox As System.Windows.Forms.ComboBox
        Dim sql_col_names As String
        Dim sql_values As String
        sql_col_names = "insert into OUTL_TAC ("
        sql_values = " values ("
        For Each cntl In Me.Panel1.Controls
            If TypeName(cntl) = "GroupBox" Then
                For Each control As System.Windows.Forms.Control In cntl.Controls
                    If TypeOf control Is ComboDORVANEX Then
                        myCombobcg = CType(control, ComboDORVANEX)
                        sql_col_names = sql_col_names & myCombobcg.Tag & ","
                        ' Inside group boxes this combo's value is written without quotes, while
                        ' at panel level it is quoted.
                        sql_values = sql_values & QCONTROL_JP.Isnothing(myCombobcg.SelectedValue, 0) & ","
                    ElseIf TypeOf control Is System.Windows.Forms.ComboBox Then
                        myComboBox = CType(control, System.Windows.Forms.ComboBox)
                        sql_col_names = sql_col_names & myComboBox.Tag & ","
                        ' Text values are escaped with MySqlHelper.EscapeString and wrapped in
                        ' single quotes.
                        sql_values = sql_values & "'" & MySqlHelper.EscapeString(myComboBox.Text) & "',"
                    ElseIf TypeOf control Is System.Windows.Forms.TextBox Then
                        ' A '#' Tag marks a numeric column; the prefix is dropped from the name.
                        ' Empty text writes 0. Otherwise Double.Parse reads the text in the
                        ' current culture and Str writes it with a '.' and a leading space, so
                        ' "12.5" becomes " 12.5". Text that cannot be parsed throws, and no insert
                        ' happens.
                        If Strings.Left(CType(control.Tag, String), 1) = "#" Then
                            sql_col_names = sql_col_names & Strings.Right(CType(control.Tag, String), Len(control.Tag) - 1) & ","
                            sql_values = sql_values & If(control.Text.Trim = "", "0", Str(Double.Parse(control.Text))) & ","
                        Else
                            sql_col_names = sql_col_names & control.Tag & ","
                            sql_values = sql_values & "'" & MySqlHelper.EscapeString(control.Text) & "',"
                        End If
                    ElseIf TypeOf control Is System.Windows.Forms.CheckBox Then
                        Me.myCheckbox = CType(control, System.Windows.Forms.CheckBox)
                        sql_col_names = sql_col_names & Me.myCheckbox.Tag & ","
                        ' Only Checked writes 1; Unchecked and Indeterminate both write 0.
                        If myCheckbox.CheckState = CheckState.Checked Then
                            sql_values = sql_values & 1 & ","
                        Else
                            sql_values = sql_values & 0 & ","
                        End If
                    ElseIf TypeOf control Is System.Windows.Forms.RadioButton Then
                        Me.myRadioButton = CType(control, System.Windows.Forms.RadioButton)
                        If Me.myRadioButton.Tag <> "" Then
                            ' A '*' Tag marks a calculated value that has no column.
                            If Me.myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Continue For ' Calculated value, no data saved...
                            sql_col_names = sql_col_names & Me.myRadioButton.Tag & ","
                            If Not Me.myRadioButton.Checked = False Then
                                sql_values = sql_values & 1 & ","
                            Else
                                sql_values = sql_values & 0 & ","
                            End If

                        End If
                    End If
                Next
            Else
                If TypeOf cntl Is ComboDORVANEX Then
                    myCombobcg = CType(cntl, ComboDORVANEX)
                    sql_col_names = sql_col_names & myCombobcg.Tag & ","
                    sql_values = sql_values & "'" & QCONTROL_JP.Isnothing(myCombobcg.SelectedValue, 0) & "',"
                ElseIf TypeOf cntl Is System.Windows.Forms.ComboBox Then
                    myComboBox = CType(cntl, System.Windows.Forms.ComboBox)
                    ' At panel level a '%' Tag writes the quoted text, and a '#' Tag writes
                    ' SelectedIndex as a number: the third item gives 2, no selection gives -1.
                    ' Any other Tag writes the quoted text.
                    If Strings.Left(CType(myComboBox.Tag, String), 1) = "%" Then
                        sql_col_names = sql_col_names & Strings.Right(CType(myComboBox.Tag, String), Len(myComboBox.Tag) - 1) & ","
                        sql_values = sql_values & "'" & MySqlHelper.EscapeString(myComboBox.Text) & "',"
                    ElseIf Strings.Left(CType(myComboBox.Tag, String), 1) = "#" Then
                        sql_col_names = sql_col_names & Strings.Right(CType(myComboBox.Tag, String), Len(myComboBox.Tag) - 1) & ","
                        sql_values = sql_values & myComboBox.SelectedIndex & ","

                    Else
                        sql_col_names = sql_col_names & myComboBox.Tag & ","
                        sql_values = sql_values & "'" & MySqlHelper.EscapeString(myComboBox.Text) & "',"

                    End If
                ElseIf TypeOf cntl Is System.Windows.Forms.TextBox Then
                    If Strings.Left(CType(cntl.Tag, String), 1) = "#" Then
                        sql_col_names = sql_col_names & Strings.Right(CType(cntl.Tag, String), Len(cntl.Tag) - 1) & ","
                        If IsDBNull(cntl.Text) Or cntl.Text.Trim = "" Then
                            sql_values = sql_values & "0,"
                        Else
                            sql_values = sql_values & Str(Double.Parse(cntl.Text)) & ","
                        End If
                    Else
                        sql_col_names = sql_col_names & cntl.Tag & ","
                        sql_values = sql_values & "'" & MySqlHelper.EscapeString(cntl.Text) & "',"
                    End If
                ElseIf TypeOf cntl Is System.Windows.Forms.CheckBox Then
                    Me.myCheckbox = CType(cntl, System.Windows.Forms.CheckBox)
                    sql_col_names = sql_col_names & Me.myCheckbox.Tag & ","
                    If myCheckbox.CheckState = CheckState.Checked Then
                        sql_values = sql_values & 1 & ","
                    Else
                        sql_values = sql_values & 0 & ","
                    End If
                ElseIf TypeOf cntl Is System.Windows.Forms.RadioButton Then
                    Me.myRadioButton = CType(cntl, System.Windows.Forms.RadioButton)
                    If Me.myRadioButton.Tag <> "" Then
                        If Me.myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Continue For ' Calculated value, no data saved...
                        sql_col_names = sql_col_names & Me.myRadioButton.Tag & ","
                        If Not Me.myRadioButton.Checked = False Then
                            sql_values = sql_values & 1 & ","
                        Else
                            sql_values = sql_values & 0 & ","
                        End If

                    End If
                End If
            End If
        Next
        ' Every row also gets its tactic type from the create button, the new tactic's ID, and
        ' PMT_POST_PAY set to 1.
        sql_col_names = sql_col_names & "Tac_Type" & ","
        sql_values = sql_values & Utilities.Tipo_de_Tactica & ","
        sql_col_names = sql_col_names & "TACTIC_ID" & ","
        sql_values = sql_values & Utilities.New_Tactic_id & ","
        sql_col_names = sql_col_names & "PMT_POST_PAY)"
        sql_values = sql_values & 1 & ")"
        ' If Panel1 holds no data controls, the statement still inserts these three columns.
        BD.QueryInsert(sql_col_names & sql_values)
    End Sub

End Class
