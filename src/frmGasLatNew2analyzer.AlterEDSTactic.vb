' Builds one INSERT into OUTL_TAC from the controls on the form's tab pages, then also handles map
' centring, street view, change tracking, tab switching and a fixed window size. Each control's
' Tag names its column, and a leading "#", "%" or "*" decides how its value is written or whether
' it is skipped. The column list and the value list grow in step, so the Nth column always lines
' up with the Nth value. The insert ends with a tactic type, a tactic id and a post-pay flag of 1.
' The map and street view handlers both read the outlet's coordinates by myOutlID before they act.
Imports System.Data.SqlTypes
Imports MySql.Data.MySqlClient
Imports GMap.NET.WindowsForms
Imports GMap.NET
Imports Syncfusion.Windows.Forms
Imports Newtonsoft.Json
Imports GoogleDirections


Partial Public Class frmGasLatNew2analyzer
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Writes a tactic row through the given bd2 with the given type and id. txtOUTL_ID.Text must
    ''' hold an integer on entry, because it is converted to tact_id before anything else runs.
    ''' </summary>
    Private Sub Create_Alter_EDS(bd2 As BDindependent, Tipo_de_Tactica As Integer, new_tactic_id As Integer)
        Dim tact_id As Integer
        TextBox90.Text = cboGASBrand.Text
        Dim myComboDORVANEX As ComboDORVANEX
        Dim myComboNormal As ComboBox

        Dim vol_mc As Double
        Dim multi As Double

        ' Keeps the box's starting value so it can be put back after the control walk, whatever
        ' type 2 writes into the box in between.
        tact_id = txtOUTL_ID.Text
        ' Type 2 gives the outlet box a new code, after the highest in OUTL_TAC. Codes are floored
        ' at 10000, so the box gets at least 10001.
        If Tipo_de_Tactica = 2 Then
            Dim max_new_out_code As Integer
            ' NZ turns the NULL max of an empty OUTL_TAC into 0. For example, an empty table gives
            ' 0, which is raised to 10000, so the box gets 10001. A max of 12345 gives 12346.
            max_new_out_code = NZ(bd2.QueryView("select max(OUTL_ID) from OUTL_TAC").Rows(0)(0), 0)
            If max_new_out_code < 10000 Then
                max_new_out_code = 10000
            End If
            txtOUTL_ID.Text = max_new_out_code + 1
        End If

        Dim query As String
        Dim queryval As String
        Dim Child_Ctrl As Control
        Dim queryval2 As String
        queryval2 = ""


        ' Every column added below ends with a comma. The fixed trailing columns close both lists,
        ' so neither list ends with a stray comma.
        query = "insert into OUTL_TAC ("
        queryval = " values ("

        Dim i As Integer
        Dim j As Integer
        ' Pages are visited in index order. Only a page's direct children are read, plus one level
        ' inside controls whose type name is exactly "GroupBox", so deeper nesting is not reached.
        ' Controls of any type not listed below add nothing.
        For i = 0 To TabControl1.TabPages.Count - 1

            For Each cntl In TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each Child_Ctrl In cntl.Controls
                        ' ComboDORVANEX is tested before ComboBox so that it still reaches its own
                        ' branch if it is a ComboBox. Inside a group box its value goes in
                        ' unquoted; at page level it is quoted.
                        If TypeOf Child_Ctrl Is ComboDORVANEX Then
                            myComboDORVANEX = Child_Ctrl
                            query = query & myComboDORVANEX.Tag & ","
                            queryval = queryval & QCONTROL_JP.Isnothing(myComboDORVANEX.SelectedValue, 0) & ","
                        ElseIf TypeOf Child_Ctrl Is ComboBox Then
                            ' The "#RestRooms" test is on the group box's tag, not the combo's.
                            ' Every combo inside that box is left out of the insert.
                            If cntl.Tag = "#RestRooms" Then
                                'do nothing
                            Else
                                myComboNormal = Child_Ctrl
                                query = query & myComboNormal.Tag & ","
                                queryval = queryval & "'" & MySqlHelper.EscapeString(myComboNormal.Text) & "'" & ","
                            End If
                        ElseIf TypeOf Child_Ctrl Is TextBox Then
                            ' The four volume text boxes are never written.
                            If Child_Ctrl.Tag = "#P1_VOL_MC" Or Child_Ctrl.Tag = "#P2_VOL_MC" Or Child_Ctrl.Tag = "#P3_VOL_MC" Or Child_Ctrl.Tag = "#P4_VOL_MC" Then
                            Else
                                ' A "#" tag marks a numeric column. The "#" is stripped to get the
                                ' column name, and the text is parsed and written unquoted with a
                                ' dot decimal. For example, tag "#AREA" with text 12.5 gives
                                ' column AREA and value 12.5. Empty or non-numeric text makes
                                ' Double.Parse throw, and then no row is inserted.
                                If Strings.Left(Child_Ctrl.Tag, 1) = "#" Then
                                    query = query & Strings.Right(Child_Ctrl.Tag, Len(Child_Ctrl.Tag) - 1) & ","
                                    queryval = queryval & Double.Parse(Child_Ctrl.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                                Else
                                    ' Untagged-prefix text is escaped with
                                    ' MySqlHelper.EscapeString and wrapped in single quotes, under
                                    ' the tag used as is.
                                    query = query & Child_Ctrl.Tag & ","
                                    queryval = queryval & "'" & MySqlHelper.EscapeString(Child_Ctrl.Text) & "'" & ","
                                End If
                            End If

                        ElseIf TypeOf Child_Ctrl Is CheckBox Then
                            myCheckbox = Child_Ctrl
                            query = query & myCheckbox.Tag & ","
                            ' Only Checked gives 1. Unchecked and Indeterminate both give 0.
                            If myCheckbox.CheckState = CheckState.Checked Then
                                queryval = queryval & 1 & ","
                            Else
                                queryval = queryval & 0 & ","
                            End If
                        ElseIf TypeOf Child_Ctrl Is RadioButton Then
                            myRadioButton = Child_Ctrl
                            ' A radio button with an empty tag, or a tag starting with "*", adds
                            ' no column. The Substring call can only run on a non-empty tag.
                            If myRadioButton.Tag <> "" Then
                                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                                Else
                                    query = query & myRadioButton.Tag & ","
                                    If myRadioButton.Checked Then
                                        queryval = queryval & 1 & ","
                                    Else
                                        queryval = queryval & 0 & ","
                                    End If
                                End If
                            End If

                        End If

                    Next
                Else

                    If TypeOf cntl Is ComboDORVANEX Then
                        myComboDORVANEX = cntl
                        query = query & myComboDORVANEX.Tag & ","
                        queryval = queryval & "'" & QCONTROL_JP.Isnothing(myComboDORVANEX.SelectedValue, 0) & "',"
                    ElseIf TypeOf cntl Is ComboBox Then
                        myComboNormal = cntl
                        If cntl.Tag = "#RestRooms" Then
                        Else
                            ' Page-level combo tags work like this. "%" strips the sign and stores
                            ' the quoted text. "#" strips it and stores SelectedIndex unquoted, so
                            ' with no selection the value is -1, and tag "#PUMPS" with the third
                            ' item chosen gives PUMPS = 2. With no prefix, the quoted text is
                            ' stored under the tag as is.
                            If Strings.Left(myComboNormal.Tag, 1) = "%" Then
                                query = query & Strings.Right(myComboNormal.Tag, Len(myComboNormal.Tag) - 1) & ","
                                queryval = queryval & "'" & MySqlHelper.EscapeString(myComboNormal.Text) & "'" & ","
                            ElseIf Strings.Left(myComboNormal.Tag, 1) = "#" Then

                                query = query & Strings.Right(myComboNormal.Tag, Len(myComboNormal.Tag) - 1) & ","
                                queryval = queryval & myComboNormal.SelectedIndex & ","
                            Else
                                query = query & myComboNormal.Tag & ","
                                queryval = queryval & "'" & MySqlHelper.EscapeString(myComboNormal.Text) & "'" & ","
                            End If
                        End If
                    ElseIf TypeOf cntl Is TextBox Then
                        If cntl.Tag = "#P1_VOL_MC" Or cntl.Tag = "#P2_VOL_MC" Or cntl.Tag = "#P3_VOL_MC" Or cntl.Tag = "#P4_VOL_MC" Then
                        Else
                            ' Page-level text boxes with an empty or Nothing tag are skipped,
                            ' since Convert.ToString gives "" for Nothing. Text boxes inside group
                            ' boxes get no such check.
                            If Convert.ToString(cntl.Tag).Length > 0 Then
                                If Strings.Left(cntl.Tag, 1) = "#" Then
                                    query = query & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                                    queryval = queryval & Double.Parse(cntl.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ","
                                Else
                                    query = query & cntl.Tag & ","
                                    queryval = queryval & "'" & MySqlHelper.EscapeString(cntl.Text) & "'" & ","
                                End If
                            End If
                        End If
                    ElseIf TypeOf cntl Is CheckBox Then
                        myCheckbox = cntl
                        query = query & myCheckbox.Tag & ","
                        If myCheckbox.CheckState = CheckState.Checked Then
                            queryval = queryval & 1 & ","
                        Else
                            queryval = queryval & 0 & ","
                        End If
                    ElseIf TypeOf cntl Is RadioButton Then
                        myRadioButton = cntl
                        If myRadioButton.Tag <> "" Then

                            If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then

                            Else
                                query = query & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    queryval = queryval & 1 & ","
                                Else
                                    queryval = queryval & 0 & ","
                                End If
                            End If
                        End If

                    End If
                End If

            Next
        Next

        ' An example of the finished statement: insert into OUTL_TAC
        ' (AREA,NAME,Tac_Type,TACTIC_ID,PMT_POST_PAY) values (12.5,'X',2,55,1).
        query = query & "Tac_Type" & ","
        queryval = queryval & Tipo_de_Tactica & ","

        query = query & "TACTIC_ID" & ","
        queryval = queryval & new_tactic_id & ","
        query = query & "PMT_POST_PAY)"
        queryval = queryval & 1 & ")"

        ' After a type 2 run the box shows the original outlet id again, not the generated code.
        txtOUTL_ID.Text = tact_id.ToString

        ' The confirmation box only appears once QueryInsert returns without throwing.
        bd2.QueryInsert(query & queryval, "")
        MsgBox("Tactica creada")
    End Sub

    ''' <summary>
    ''' Puts the form into tactic mode and stores the tactic id in form-level fields for other
    ''' members to read.
    ''' </summary>
    Public Sub set_is_a_Tactic(tactic_id As Integer)
        IS_THIS_A_TACTIC = True
        myTacticID = tactic_id
    End Sub

    ''' <summary>
    ''' Does the same walk with several differences. It has no "#RestRooms" or volume exclusions and
    ''' no empty-tag check on page-level text boxes. It formats numbers with the current culture
    ''' instead of the invariant one. It reads the type from the form-level Tipo_de_Tactica and
    ''' draws its id from Utilities.New_Tactic_id. It inserts through the form's BD and shows no
    ''' message.
    ''' </summary>
    Private Sub Create_Alter_EDS()

        TextBox90.Text = cboGASBrand.Text
        Dim myComboDORVANEX As ComboDORVANEX
        Dim myComboNormal As ComboBox

        Dim vol_mc As Double
        Dim multi As Double
        Dim query As String
        Dim queryval As String
        Dim Child_Ctrl As Control
        Dim queryval2 As String
        queryval2 = ""


        query = "insert into OUTL_TAC ("
        queryval = " values ("

        Dim i As Integer
        Dim j As Integer
        For i = 0 To TabControl1.TabPages.Count - 1

            For Each cntl In TabControl1.TabPages(i).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each Child_Ctrl In cntl.Controls
                        If TypeOf Child_Ctrl Is ComboDORVANEX Then
                            myComboDORVANEX = Child_Ctrl
                            query = query & myComboDORVANEX.Tag & ","
                            queryval = queryval & QCONTROL_JP.Isnothing(myComboDORVANEX.SelectedValue, 0) & ","
                        ElseIf TypeOf Child_Ctrl Is ComboBox Then

                            myComboNormal = Child_Ctrl
                            query = query & myComboNormal.Tag & ","
                            queryval = queryval & "'" & MySqlHelper.EscapeString(myComboNormal.Text) & "'" & ","

                        ElseIf TypeOf Child_Ctrl Is TextBox Then

                            ' Here the parsed Double is concatenated directly, so its text follows
                            ' the current culture's decimal separator.
                            If Strings.Left(Child_Ctrl.Tag, 1) = "#" Then
                                query = query & Strings.Right(Child_Ctrl.Tag, Len(Child_Ctrl.Tag) - 1) & ","
                                queryval = queryval & Double.Parse(Child_Ctrl.Text) & ","
                            Else
                                query = query & Child_Ctrl.Tag & ","
                                queryval = queryval & "'" & MySqlHelper.EscapeString(Child_Ctrl.Text) & "'" & ","
                            End If
                        ElseIf TypeOf Child_Ctrl Is CheckBox Then
                            myCheckbox = Child_Ctrl
                            query = query & myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                queryval = queryval & 1 & ","
                            Else
                                queryval = queryval & 0 & ","
                            End If
                        ElseIf TypeOf Child_Ctrl Is RadioButton Then
                            myRadioButton = Child_Ctrl
                            If myRadioButton.Tag <> "" Then

                                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then

                                Else
                                    query = query & myRadioButton.Tag & ","
                                    If myRadioButton.Checked Then
                                        queryval = queryval & 1 & ","
                                    Else
                                        queryval = queryval & 0 & ","
                                    End If

                                End If
                            End If

                        End If

                    Next
                Else

                    If TypeOf cntl Is ComboDORVANEX Then
                        myComboDORVANEX = cntl
                        query = query & myComboDORVANEX.Tag & ","
                        queryval = queryval & "'" & QCONTROL_JP.Isnothing(myComboDORVANEX.SelectedValue, 0) & "',"
                    ElseIf TypeOf cntl Is ComboBox Then

                        myComboNormal = cntl
                        If Strings.Left(myComboNormal.Tag, 1) = "%" Then
                            query = query & Strings.Right(myComboNormal.Tag, Len(myComboNormal.Tag) - 1) & ","
                            queryval = queryval & "'" & MySqlHelper.EscapeString(myComboNormal.Text) & "'" & ","
                        ElseIf Strings.Left(myComboNormal.Tag, 1) = "#" Then

                            query = query & Strings.Right(myComboNormal.Tag, Len(myComboNormal.Tag) - 1) & ","
                            queryval = queryval & myComboNormal.SelectedIndex & ","
                        Else
                            query = query & myComboNormal.Tag & ","
                            queryval = queryval & "'" & MySqlHelper.EscapeString(myComboNormal.Text) & "'" & ","
                        End If

                    ElseIf TypeOf cntl Is TextBox Then

                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            query = query & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                            queryval = queryval & Double.Parse(cntl.Text) & ","
                        Else
                            query = query & cntl.Tag & ","
                            queryval = queryval & "'" & MySqlHelper.EscapeString(cntl.Text) & "'" & ","
                        End If
                    ElseIf TypeOf cntl Is CheckBox Then
                        myCheckbox = cntl
                        query = query & myCheckbox.Tag & ","
                        If myCheckbox.CheckState = CheckState.Checked Then
                            queryval = queryval & 1 & ","
                        Else
                            queryval = queryval & 0 & ","
                        End If
                    ElseIf TypeOf cntl Is RadioButton Then
                        myRadioButton = cntl
                        If myRadioButton.Tag <> "" Then
                            If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                            Else
                                query = query & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    queryval = queryval & 1 & ","
                                Else
                                    queryval = queryval & 0 & ","
                                End If
                            End If
                        End If

                    End If
                End If

            Next
        Next

        Dim new_tactic_id As Integer
        ' The id is taken only after the walk, just before it is appended. An exception thrown
        ' during the walk therefore never draws one.
        new_tactic_id = Utilities.New_Tactic_id
        query = query & "Tac_Type" & ","
        queryval = queryval & Tipo_de_Tactica & ","

        query = query & "TACTIC_ID" & ","
        queryval = queryval & new_tactic_id & ","
        query = query & "PMT_POST_PAY)"
        queryval = queryval & 1 & ")"

        BD.QueryInsert(query & queryval)
    End Sub


    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim dt As New DataTable
        Dim dtR As DataRow
        Dim strQ As String
        ' Only the first returned row is used. If there are no rows, the map stays where it is.
        strQ = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dt = BD.queryDataTable(strQ)
        If dt.Rows.Count > 0 Then
            dtR = dt.Rows(0)

            Try
                ' PointLatLng takes latitude first, so LATY_NUM comes before LONX_NUM, even though
                ' the query selects them the other way round. A value that cannot be parsed is
                ' reported in a message box instead of moving the map.
                myDORVANEXMap.Position = New PointLatLng(Double.Parse(dtR("LATY_NUM")), Double.Parse(dtR("LONX_NUM")))

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


        End If

    End Sub

    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Recursively attaches SetIsDirty to the change event of each text box, combo, check box and
    ''' radio button under ctrl. Calling it twice on the same container attaches the handlers twice,
    ''' which still only sets the same flag.
    ''' </summary>
    Private Sub AddDirtyEvent(ctrl As Control)

        For Each cntl As Control In ctrl.Controls
            If TypeOf cntl Is TextBox Then
                Dim myTb As TextBox = CType(cntl, TextBox)
                AddHandler myTb.TextChanged, AddressOf SetIsDirty
            End If

            If TypeOf cntl Is ComboBox Then
                Dim myCb As ComboBox = CType(cntl, ComboBox)
                AddHandler myCb.SelectedIndexChanged, AddressOf SetIsDirty
            End If
            ' This check is a separate If, so a control that matches both combo tests gets two
            ' SelectedIndexChanged handlers.
            If TypeOf cntl Is ComboDORVANEX Then
                Dim myCbbcg As ComboDORVANEX = CType(cntl, ComboDORVANEX)
                AddHandler myCbbcg.SelectedIndexChanged, AddressOf SetIsDirty
            End If

            If TypeOf cntl Is CheckBox Then
                Dim myck As CheckBox = CType(cntl, CheckBox)
                AddHandler myck.CheckedChanged, AddressOf SetIsDirty
            End If

            If TypeOf cntl Is RadioButton Then
                Dim myrb As RadioButton = CType(cntl, RadioButton)
                AddHandler myrb.CheckedChanged, AddressOf SetIsDirty
            End If
            ' Any control with children, such as a tab page, panel or group box, is searched all
            ' the way down. This differs from the insert walk, which stops one level deep.
            If cntl.Controls.Count > 0 Then
                AddDirtyEvent(cntl)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Only raises is_Dirty. Nothing in this class clears it.
    ''' </summary>
    Private Sub SetIsDirty(sender As System.Object, e As EventArgs)
        is_Dirty = True
    End Sub

    ''' <summary>
    ''' Shows tab 0 and highlights the Forecourt item while resetting Ancillaries. The handler below
    ''' mirrors this for tab 1, so the indexes depend on the tab order.
    ''' </summary>
    Private Sub TS_BTN_LAYOUT_Click(sender As Object, e As EventArgs) Handles TS_mnu_Forecourt.Click
        TabControl1.SelectedIndex = 0

        TS_mnu_Forecourt.ForeColor = Color.Blue
        TS_mnu_Forecourt.BackColor = Color.AliceBlue

        TS_mnu_Ancillaries.BackColor = Color.White
        TS_mnu_Ancillaries.ForeColor = Color.Black


    End Sub

    Private Sub ToolStripButton2_Click_1(sender As Object, e As EventArgs) Handles TS_mnu_Ancillaries.Click
        TabControl1.SelectedIndex = 1

        TS_mnu_Forecourt.BackColor = Color.White
        TS_mnu_Forecourt.ForeColor = Color.Black

        TS_mnu_Ancillaries.BackColor = Color.AliceBlue
        TS_mnu_Ancillaries.ForeColor = Color.Blue

    End Sub

    ''' <summary>
    ''' Opens a new street view window on each click, started with the outlet's latitude, longitude
    ''' and id. It is set 90 px wider and taller than this form, with its top aligned and a 5 px gap
    ''' to the right. The position is set after Show.
    ''' </summary>
    Private Sub TS_STREETVIEW_Click(sender As Object, e As EventArgs) Handles TS_STREETVIEW.Click
        Dim dt As New DataTable
        Dim dtR As DataRow = Nothing
        Dim strQ As String
        strQ = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        dt = BD.queryDataTable(strQ)
        If dt.Rows.Count > 0 Then
            dtR = dt.Rows(0)

            Try
                Dim mystreetview As New NewStreet_View
                mystreetview.ini_(Double.Parse(dtR("LATY_NUM")), Double.Parse(dtR("LONX_NUM")), myOutlID)
                mystreetview.Width = Me.Width + 90
                mystreetview.Height = Me.Height + 90
                mystreetview.Show()
                mystreetview.Top = Me.Top
                mystreetview.Left = Me.Left + Me.Width + 5
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Any resize or maximise that is not a minimise snaps back to 794 by 683. The Resize event
    ''' this raises again sets the same values, so it settles after one pass.
    ''' </summary>
    Private Sub frmLAGAS_2Tabs_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            Return
        End If
        Me.Height = 683
        Me.Width = 794

    End Sub
End Class
