Imports System.Windows.Forms.DataGridView
''' <summary>
''' Form that creates tactics for outlets. It lists OUTL rows in a grid with a tick column, and
''' copies each ticked outlet's fields into OUTL_TAC under a tactic ID. A template chosen in
''' cboTactics then adjusts those fields. The radio buttons choose the mode: a new tactic for all
''' ticked outlets, an existing tactic picked in ComboBox1, or one new tactic per outlet.
''' </summary>
Public Class frmAutoTactics2
    ''' <summary>
    ''' SQL condition set through Ini_ and read only by the Load handler. When empty, every outlet
    ''' is listed. When non-empty, it is appended after "where" and every returned row starts
    ''' ticked.
    ''' </summary>
    Dim whereTree As String = ""
    ''' <summary>
    ''' Must be called before the form is shown, because only Load reads whereTree. A later call
    ''' does not change the grid.
    ''' </summary>
    Sub Ini_(ByVal where As String)
        whereTree = where

    End Sub
    Private Sub frmAutoTactics_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        DORVANEX_SKIN.DORVANEX_background(Me, Logos_Dir & "DORVANEX1.bmp")
        Me.DataGridView1.BackgroundColor = DORVANEX_APP_COLOR
        cboFolder.BackColor = DORVANEX_APP_COLOR
        cboSubfolder.BackColor = DORVANEX_APP_COLOR
        cboTactics.BackColor = DORVANEX_APP_COLOR

        ' Folder list comes from the distinct non-empty Level1 values of tactics with a positive
        ' ID. The value and the text are both that Level1 string.
        FillComboBox(cboFolder, BD.QueryView("Select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        ' The first row of this query has value 0 and text 'Closure', followed by templates
        ' flagged For_Tactics=1. runOneTacticTemplate detects that entry by SelectedValue "0".
        ' runSeparatedTacticsTemplate tests SelectedIndex = 1 instead.
        FillComboBox(cboTactics, BD.QueryView("Select 0, 'Closure' UNION (Select distinct Template_ID, Template_NAME from TEMPLATES where For_Tactics=1 order by Template_NAME)"), True, "")
        ' Same literal that the JPCST queries write inline. It is used only in the non-JPCST
        ' queries.
        Dim who As String = "TYPE_OF_OPERATION"

        ' Model "JPCST" shows OUTL.ADDRESS, while other models show ADDRESS_PRIMARY. Language is
        ' concatenated as a column name, so Type_Oper shows that LK column when it is non-empty
        ' and falls back to CODE_NAME otherwise.
        If Model = "JPCST" Then

            If whereTree.Length = 0 Then
                Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME as Name, " _
                                       & "P1_BR_NAME as Brand, ADDRESS as Address," _
                                       & "if(" & Language & " = '',CODE_NAME," & Language & ") as Type_Oper  from OUTL " _
                                       & "left join LK on (TYPE_OF_OPERATION=BASE_CODE and LK_GRP_NAME='TYPE_OF_OPERATION') " _
                                       & " order by OUTL_ID")


            Else

                ' whereTree goes into the SQL verbatim, so it must be a complete condition over
                ' OUTL/LK columns. If it is not, QueryView receives invalid SQL.
                Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME as name, " _
                                  & "P1_BR_NAME as Brand, ADDRESS as Address," _
                                  & "if(" & Language & " = '',CODE_NAME," & Language & ") as Type_Oper  from OUTL " _
                                  & "left join LK on (TYPE_OF_OPERATION=BASE_CODE and LK_GRP_NAME='TYPE_OF_OPERATION') where " _
                                  & whereTree _
                                  & " order by OUTL_ID")

            End If
        Else

            If whereTree.Length = 0 Then
                Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME as Name, " _
                                      & "P1_BR_NAME as Brand, ADDRESS_PRIMARY as Address," _
                                      & "if(" & Language & " = '',CODE_NAME," & Language & ") as Type_Oper  from OUTL " _
                                      & "left join LK on (TYPE_OF_OPERATION=BASE_CODE and LK_GRP_NAME='" & who & "') " _
                                      & " order by OUTL_ID")
            Else

                Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME as name, " _
                                  & "P1_BR_NAME as Brand, ADDRESS_PRIMARY as Address," _
                                  & "if(" & Language & " = '',CODE_NAME," & Language & ") as Type_Oper  from OUTL " _
                                  & "left join LK on (TYPE_OF_OPERATION=BASE_CODE and LK_GRP_NAME='" & who & "') where " _
                                  & whereTree _
                                  & " order by OUTL_ID")
            End If

        End If

        ' TrueValue 1 and FalseValue 0 let the cell hold either form. Load writes 1, while the
        ' buttons and run methods write True/False. That is why every loop that reads this cell
        ' accepts both 1 and True.
        Dim Select1 As New DataGridViewCheckBoxColumn() With
                   {.AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader,
                   .ThreeState = False,
                   .TrueValue = 1,
                   .FalseValue = 0,
                   .DataPropertyName = "Visible",
                   .HeaderText = "     ",
                   .Name = "Select",
                   .ReadOnly = False}

        Me.DataGridView1.Columns.Add(Select1)
        Me.DataGridView1.Columns("Select").DisplayIndex = 0
        Me.DataGridView1.Columns("Select").Width = 20
        Dim i As Integer
        If whereTree.Length > 0 Then

            ' Pre-ticks every row only when the form was opened with a filter, so the filtered set
            ' is ready to process as is.
            For i = 0 To Me.DataGridView1.RowCount - 1
                Me.DataGridView1.Rows(i).Cells("Select").Value = 1
            Next


        End If

        ' Every header, including the tick column's blank one, is replaced by Translated_Str of
        ' the column Name. The tick column therefore shows the translation of "Select".
        For i = 0 To Me.DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).HeaderText = Translated_Str(DataGridView1.Columns(i).Name)

        Next
        ' Type names containing "Int" (Int32, Int64, UInt32...) get group separators and no
        ' decimals, and Double gets up to two decimals. For example, 1234567 shows as 1,234,567
        ' and 1234.5 as 1,234.5. With these all-# patterns, a zero shows as an empty cell.
        For counter As Integer = 0 To Me.DataGridView1.ColumnCount - 1
            If Me.DataGridView1.Columns(counter).ValueType IsNot Nothing Then
                If Me.DataGridView1.Columns(counter).ValueType.Name.ToString.Contains("Int") Then
                    Me.DataGridView1.Columns(counter).DefaultCellStyle.Format = "###,###,###"
                ElseIf Me.DataGridView1.Columns(counter).ValueType.Name = "Double" Then
                    Me.DataGridView1.Columns(counter).DefaultCellStyle.Format = "###,###,###.##"
                End If
            End If
        Next

        ' Only the alternating rows are tinted; even rows keep the grid's default color.
        Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = DORVANEX_APP_COLOR

        ' Numbers the row headers 1..n after the rows exist.
        ApplyNumber2AllRows()
    End Sub
    ''' <summary>
    ''' Creates one separate tactic per ticked outlet through runSeparatedTacticsTemplate. It
    ''' refreshes after each one and shows a single message at the end. Unlike the other two modes,
    ''' it leaves the ticks set and does not drive ProgressBar1.
    ''' </summary>
    Sub MultipleTactics()
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells("Select").Value = 1 Or
                DataGridView1.Rows(i).Cells("Select").Value = True Then
                ' Passes the outlet's ID and the "name" cell, which becomes part of the new
                ' tactic's description.
                runSeparatedTacticsTemplate(DataGridView1.Rows(i).Cells("OUTL_ID").Value, DataGridView1.Rows(i).Cells("name").Value)
                Me.Refresh()

            End If
        Next

        MsgBox("Tactics have been created")
    End Sub
    ''' <summary>
    ''' Allocates a new TACTIC row for one outlet and inserts the outlet/tactic pair into OUTL_TAC.
    ''' It copies matching OUTL columns into that row, then applies the template selected in
    ''' cboTactics. It follows the same steps as runOneTacticTemplate, except that column names
    ''' match case-insensitively and strings escape quotes as backticks.
    ''' </summary>
    Sub runSeparatedTacticsTemplate(ByVal OUTL_ID As Integer, ByVal name As String)

        ' The next ID is the highest positive TACTIC_ID plus 1. For example, a maximum of 41 gives
        ' 42. With no positive IDs the max is null, NZ turns it into 0, and the first ID is 1.
        Dim tacticID As Integer = NZ(BD.QueryView("select max(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0").Rows(0).Item(0), 0) + 1

        ' The description is txtName, then the outlet ID, then the outlet name, separated by
        ' spaces. For example, "Promo", 17 and "Shell A" give "Promo 17 Shell A". Quotes are
        ' doubled in txtName and the folder texts but removed from the outlet name.
        BD.QueryInsert("Insert Into TACTIC (UserID ,TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values(" & ApplicationUserID & "," &
                       tacticID.ToString & ", '" & Me.txtName.Text.Replace("'", "''") & " " & OUTL_ID & " " & name.ToString.Replace("'", "") & "','" & Me.cboFolder.Text.Replace("'", "''") & "','" & Me.cboSubfolder.Text.Replace("'", "''") & "');")

        ' dt1 holds the outlet's OUTL rows. dt is only the OUTL_TAC schema ("limit 0" returns no
        ' rows) and is used to learn which columns both tables share.
        Dim dt1 As DataTable = BD.QueryView("Select * from OUTL where OUTL_ID=" & OUTL_ID)
        Dim dt As DataTable = BD.QueryView("Select * from OUTL_TAC limit 0")

        Dim sql As String
        Dim match As Boolean

        For i As Integer = 0 To dt1.Rows.Count - 1

            Dim dr As DataRow = dt1.Rows(i)
            ' Inserts a row with only the two keys first, so the following UPDATE can fill the
            ' remaining columns by the same OUTL_ID/TACTIC_ID pair.
            BD.QueryInsert("INSERT INTO OUTL_TAC (OUTL_ID,TACTIC_ID) values(" & dr("OUTL_ID") & "," & tacticID & ")")

            sql = "Update OUTL_TAC Set "
            ' Builds "column='value'," pairs for every OUTL column that also exists in OUTL_TAC.
            ' Names are compared upper-cased, and ID is excluded so the target row keeps its own
            ' ID.
            For Each Columna As DataColumn In dt1.Columns
                match = False

                For Each dc2 As DataColumn In dt.Columns
                    If (Columna.ColumnName.ToString.ToUpper) = dc2.ColumnName.ToString.ToUpper And dc2.ColumnName.ToString.ToUpper <> "ID" Then
                        If Columna.DataType Is Type.GetType("System.DateTime") Then

                            ' NZ maps a null date to today, so both a null and a date equal to
                            ' today are left out of the UPDATE. Any other date is written through
                            ' AssembleDate.
                            If NZ(dr(Columna.ColumnName), Date.Today) <> Date.Today Then
                                sql = sql & dc2.ColumnName & "='" & AssembleDate(dr(Columna.ColumnName)) & "',"

                            End If
                        ElseIf Columna.DataType Is Type.GetType("System.String") Then
                            ' Skipped when NZ of the value's text yields "-1", so a stored "-1" is
                            ' never copied. Single quotes in the copied text become backticks.
                            If NZ(dr(Columna.ColumnName).ToString, "-1") <> "-1" Then
                                sql = sql & dc2.ColumnName & "='" & NZ(dr(Columna.ColumnName), "").ToString.Replace("'", "`") & "',"
                            End If

                        Else
                            If NZ(dr(Columna.ColumnName).ToString, "-1") <> "-1" Then
                                ' Non-string, non-date values are also written as quoted literals.
                                sql = sql & dc2.ColumnName & "='" & NZ(dr(Columna.ColumnName), 0) & "',"
                            End If

                        End If
                        ' Removing the matched column means each OUTL_TAC column is assigned at
                        ' most once in this statement. The Exit For right after is required,
                        ' because dt.Columns was just modified and its enumeration cannot
                        ' continue.
                        dt.Columns.Remove(dc2.ColumnName)
                        match = True
                        Exit For
                    End If

                Next

            Next
            ' Set when a TEMPLATE_ALTER row assigns Tac_Type itself. In that case the default
            ' Tac_Type ='1' is not appended.
            Dim alt_qry As Boolean = False

            ' In the closure branch, Tac_Type '3' takes the place left by the trailing comma of
            ' the copied pairs. A second UPDATE then zeroes the four offer answers and sets
            ' type_of_operation 5 on the same row.
            If cboTactics.SelectedIndex = 1 Then
                sql = sql & "Tac_Type ='3'"
                sql = sql & " where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tacticID & ""
                BD.QueryUpdate(sql)
                sql = "update OUTL_TAC set p1_offr_ans=0,p2_offr_ans=0,p3_offr_ans=0,p4_offr_ans=0, type_of_operation=5 where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tacticID & ""
                BD.QueryUpdate(sql)
            ElseIf cboTactics.SelectedIndex > 1 Then
                ' New_Tactica 0 means the outlet copy is kept and adjusted by TEMPLATE_ALTER rows.
                ' Any other value means the OUTL_TEMPLATE row overlays it. Rows(0) assumes the
                ' selected template exists in TEMPLATES.
                If BD.QueryView("Select New_Tactica from TEMPLATES where Template_Id=" & cboTactics.SelectedValue).Rows(0).Item(0) = 0 Then
                    ' Drops the trailing comma left by the column loop, so the outlet copy can be
                    ' executed as a complete UPDATE before the alter rules run.
                    sql = sql.Substring(0, sql.Length - 1)
                    sql = sql & " where OUTL_ID= " & OUTL_ID & " And TACTIC_ID=" & tacticID & ""
                    BD.QueryUpdate(sql)

                    ' Each TEMPLATE_ALTER row names a target column in "field". It also holds
                    ' either a literal in SpecificValue or a raw SQL expression in Rule.
                    Dim Alter As DataTable = BD.QueryView("select * from TEMPLATE_ALTER where Template_Id= " & cboTactics.SelectedValue)

                    sql = "update OUTL_TAC set "
                    For i1 As Integer = 0 To Alter.Rows.Count - 1

                        If Alter.Rows(i1).Item("field").ToString.ToUpper = "TAC_TYPE" Then
                            alt_qry = True
                        End If
                        ' An empty SpecificValue makes Rule an unquoted expression, which may
                        ' refer to the row's current values. For example, field A with Rule A+1
                        ' gives "A=A+1,", and field A with SpecificValue X gives "A='X',".
                        If NZ(Alter.Rows(i1).Item("SpecificValue"), "") = "" Then
                            sql = sql & Alter.Rows(i1).Item("field") & "=" & Alter.Rows(i1).Item("Rule") & ","
                        Else
                            sql = sql & Alter.Rows(i1).Item("field") & "='" & Alter.Rows(i1).Item("SpecificValue") & "',"
                        End If
                    Next

                    ' If a rule set Tac_Type, only the trailing comma is removed. Otherwise
                    ' Tac_Type ='1' closes the list. With no alter rows at all, the statement is
                    ' just "update OUTL_TAC set Tac_Type ='1'".
                    If alt_qry Then
                        sql = sql.Substring(0, sql.Length - 1)
                    Else
                        sql = sql & "Tac_Type ='1'"
                    End If
                    sql = sql & " where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tacticID & ""
                    BD.QueryUpdate(sql)
                Else

                    ' Looks up the template's field values in OUTL_TAC's sibling table by
                    ' comparing Plantilla_NAME with the selected template value using LIKE.
                    dt1 = BD.QueryView("select * from OUTL_TEMPLATE where Plantilla_NAME like '" & cboTactics.SelectedValue & "'")

                    ' dt is re-read because the copy pass removed its matched columns, and every
                    ' OUTL_TAC column must be available again for matching.
                    dt = BD.QueryView("Select * from OUTL_TAC limit 0")
                    dr = dt1.Rows(i)

                    ' sql still holds the outlet assignments from the first pass, so the
                    ' template's assignments are appended to the same UPDATE. The listed columns
                    ' (keys, coordinates, the template name, and the traffic, barrier, lane and
                    ' access fields) are never taken from the template.
                    For Each Columna1 As DataColumn In dt1.Columns
                        match = False
                        If Columna1.ColumnName <> "ID" And
                            Columna1.ColumnName <> "OUTL_ID" And
                            Columna1.ColumnName <> "LONX_NUM" And
                            Columna1.ColumnName <> "LATY_NUM" And
                            Columna1.ColumnName <> "Plantilla_NAME" And
                            Columna1.ColumnName <> "ADDRESS1_TRAFFIC" And
                            Columna1.ColumnName <> "ADDRESS2_TRAFFIC" And
                            Columna1.ColumnName <> "DSL_ADR1_AADT_TRAFF" And
                            Columna1.ColumnName <> "DSL_ADR2_AADT_TRAFF" And
                            Columna1.ColumnName <> "CNG_ADDR1_TRAFF" And
                            Columna1.ColumnName <> "CNG_ADDR2_TRAFF" And
                            Columna1.ColumnName <> "ADDRESS1_BARRIER" And
                            Columna1.ColumnName <> "ADDRESS2_BARRIER" And
                            Columna1.ColumnName <> "ADDRESS1_THRU_LANES" And
                            Columna1.ColumnName <> "ADDRESS2_THRU_LANES" And
                            Columna1.ColumnName <> "ACCESS_2_PRIMARY_ST" And
                            Columna1.ColumnName <> "ACCESS_TO_3RD_STREET" And
                            Columna1.ColumnName <> "TACTIC_ID" Then
                            For Each dc2 As DataColumn In dt.Columns
                                ' Unlike the first pass, names here must match exactly, including
                                ' case.
                                If Columna1.ColumnName = dc2.ColumnName Then

                                    If Columna1.DataType Is Type.GetType("System.DateTime") Then
                                        If NZ(dr(Columna1.ColumnName), Date.Today) <> Date.Today Then
                                            sql = sql & dc2.ColumnName & "='" & AssembleDate(dr(Columna1.ColumnName)) & "',"
                                        End If

                                    Else
                                        If NZ(dr(Columna1.ColumnName).ToString, "-1") <> "-1" Then
                                            ' Every non-date value is escaped through SqlText and
                                            ' written quoted.
                                            sql = sql & dc2.ColumnName & "='" & SqlText(NZ(dr(Columna1.ColumnName), 0)) & "',"
                                        End If

                                    End If
                                    dt.Columns.Remove(dc2.ColumnName)
                                    match = True
                                    Exit For
                                End If

                            Next
                        End If
                    Next
                    ' Closes the SET list with Tac_Type '1', which follows the trailing comma of
                    ' the last appended pair.
                    sql = sql & "Tac_Type ='1'"
                    sql = sql & " where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tacticID & ""
                    BD.QueryUpdate(sql)

                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Ignores the change while SelectedValue is still a DataRowView, which happens as the combo is
    ''' being bound. Only a real Level1 value reloads the subfolders.
    ''' </summary>
    Private Sub cboFolder_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboFolder.SelectedValueChanged
        If TypeOf cboFolder.SelectedValue Is DataRowView Then
            Exit Sub
        End If

        ' Subfolders are the distinct non-empty Level2 values of tactics under the chosen folder.
        ' SqlText escapes the folder value before it goes into the SQL.
        FillComboBox(cboSubfolder, BD.QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 AND Level1 = '" & SqlText(cboFolder.SelectedValue) & "' and level2 <> '' order by Level2"), True, "")
    End Sub
    ''' <summary>
    ''' Creates one new tactic named from txtName in the chosen folder and subfolder, then adds
    ''' every ticked outlet to it. It refuses to run if a tactic with the same folder, subfolder and
    ''' name already exists.
    ''' </summary>
    Sub NewOneTactic()
#Region "prueba"

        ' Starts at 1 to count the TACTIC insert as a progress step. For example, 3 ticked rows
        ' give a Maximum of 4: the bar is 1 after the insert and rises by 1 per outlet.
        Dim total As Integer = 1
        Dim tacticID As Integer

        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells("Select").Value = 1 Or
                DataGridView1.Rows(i).Cells("Select").Value = True Then
                total += 1
            End If
        Next

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = total
        ProgressBar1.Value = 0

        ' The duplicate check covers the folder, subfolder and description together. The same name
        ' is allowed in another folder.
        If BD.QueryView("select count(*) FROM TACTIC WHERE LEVEL1='" & cboFolder.Text.Replace("'", "''") & "' and level2='" & cboSubfolder.Text.Replace("'", "''") & "' and TACTIC_DESC='" & txtName.Text.Replace("'", "''") & "' ").Rows(0).Item(0) > 0 Then
            MsgBox("this tactic already exits, please change the name")
        Else


            ' Same allocation as runSeparatedTacticsTemplate: the highest positive ID plus 1, or 1
            ' for an empty table.
            tacticID = NZ(BD.QueryView("select max(TACTIC_ID) FROM TACTIC WHERE TACTIC_ID>0").Rows(0).Item(0), 0) + 1

            BD.QueryInsert("Insert Into TACTIC (UserID ,TACTIC_ID, TACTIC_DESC, LEVEL1, LEVEL2) Values(" & ApplicationUserID & "," &
                           tacticID.ToString & ", '" & Me.txtName.Text.Replace("'", "''") & "','" & cboFolder.Text.Replace("'", "''") & "','" & cboSubfolder.Text.Replace("'", "''") & "');")

            ProgressBar1.Value = 1
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells("Select").Value = 1 Or
                    DataGridView1.Rows(i).Cells("Select").Value = True Then
                    ' Every ticked outlet gets the same tacticID. An outlet already in that tactic
                    ' is reported and skipped inside runOneTacticTemplate, and the loop goes on.
                    runOneTacticTemplate(DataGridView1.Rows(i).Cells("OUTL_ID").Value, tacticID)
                    ' Clears the tick after processing, so pressing the button again does not add
                    ' the same outlets a second time.
                    DataGridView1.Rows(i).Cells("Select").Value = False
                    ProgressBar1.Value += 1
                    Me.Refresh()
                End If
            Next
            ' Forces the bar to full.
            ProgressBar1.Value = total

            MsgBox("Tactics have been created")

        End If
#End Region
    End Sub

    ''' <summary>
    ''' Adds the ticked outlets to the existing tactic chosen in ComboBox1. No TACTIC row is
    ''' created, and a template is still applied per outlet.
    ''' </summary>
    Sub ExistingOneTactic()

#Region "Copy"
        ' Starts at 0 here because there is no insert step. Maximum equals the number of ticked
        ' rows.
        Dim total As Integer = 0

        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells("Select").Value = 1 Or
                DataGridView1.Rows(i).Cells("Select").Value = True Then
                total += 1
            End If
        Next

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = total
        ProgressBar1.Value = 0
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells("Select").Value = 1 Or
                DataGridView1.Rows(i).Cells("Select").Value = True Then
                ' ComboBox1's value is the TACTIC_ID loaded by the RadioButton and subfolder
                ' handlers.
                runOneTacticTemplate(DataGridView1.Rows(i).Cells("OUTL_ID").Value, ComboBox1.SelectedValue)
                DataGridView1.Rows(i).Cells("Select").Value = False
                ProgressBar1.Value += 1
                Me.Refresh()
            End If


        Next
        ProgressBar1.Value = total
        MsgBox("Tactics have been created...")
#End Region


    End Sub
    ''' <summary>
    ''' Adds one outlet to the given tactic. It copies matching OUTL columns into a new OUTL_TAC
    ''' row, then applies the selected template: closure, TEMPLATE_ALTER rules, or an OUTL_TEMPLATE
    ''' overlay.
    ''' </summary>
    Sub runOneTacticTemplate(ByVal OUTL_ID As Integer, ByVal tactic_ID As Integer)


        ' An existing OUTL_TAC row for this pair stops the whole method before any insert. The
        ' caller still unticks the row and advances the progress bar.
        If BD.QueryView("Select count(*) from OUTL_TAC where tactic_id=" & tactic_ID & " and OUTL_ID=" & OUTL_ID).Rows(0).Item(0) > 0 Then
            MsgBox("The OUTL " & OUTL_ID & " already exists in this tactic. Aborting tactic creation!!!!!")
            Exit Sub
        End If
#Region "prueba"
        ' dt1 holds the outlet's OUTL rows. dt is only the OUTL_TAC schema and is used to learn
        ' the shared columns.
        Dim dt1 As DataTable = BD.QueryView("select * from OUTL where OUTL_ID=" & OUTL_ID)
        Dim dt As DataTable = BD.QueryView("Select * from OUTL_TAC limit 0")

        Dim dr As DataRow
        Dim sql As String
        Dim i As Integer
        Dim match As Boolean
        For i = 0 To dt1.Rows.Count - 1
            dr = dt1.Rows(i)
            ' Inserts a row with only the two keys, which the following UPDATE then fills by the
            ' same pair.
            BD.QueryInsert("INSERT INTO OUTL_TAC (OUTL_ID,TACTIC_ID) values(" & dr("OUTL_ID") & "," & tactic_ID & ")")

            sql = "Update OUTL_TAC set "

            For Each Columna As DataColumn In dt1.Columns
                match = False

                For Each dc2 As DataColumn In dt.Columns
                    ' Names must match exactly here, and ID is excluded so the target row keeps
                    ' its own ID.
                    If Columna.ColumnName = dc2.ColumnName And dc2.ColumnName <> "ID" Then

                        If Columna.DataType Is Type.GetType("System.DateTime") Then


                            ' NZ maps a null date to today, so a null and today's date are both
                            ' left out of the UPDATE.
                            If NZ(dr(Columna.ColumnName), Date.Today) <> Date.Today Then
                                sql = sql & dc2.ColumnName & "='" & AssembleDate(dr(Columna.ColumnName)) & "',"

                            End If
                        Else

                            ' A value is skipped when NZ of its text yields "-1". Everything else
                            ' goes through SqlText and is written quoted.
                            If NZ(dr(Columna.ColumnName).ToString, "-1") <> "-1" Then
                                sql = sql & dc2.ColumnName & "='" & SqlText(NZ(dr(Columna.ColumnName), 0)) & "',"
                            End If

                        End If
                        ' Removing the matched column means each target column is assigned at most
                        ' once. The Exit For is required because dt.Columns changed.
                        dt.Columns.Remove(dc2.ColumnName)
                        match = True
                        Exit For

                    End If

                Next

            Next

            ' The closure entry is the query's value-0 row. Here it only sets Tac_Type '3'. Unlike
            ' runSeparatedTacticsTemplate, it does not also zero the offer answers or set
            ' type_of_operation.
            If cboTactics.SelectedValue = "0" Then
                sql = sql & "Tac_Type ='3'"

                sql = sql & " where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tactic_ID
                BD.QueryUpdate(sql)


            Else


                ' New_Tactica 0 keeps the outlet copy and applies the TEMPLATE_ALTER rules. Any
                ' other value uses the OUTL_TEMPLATE row.
                If BD.QueryView("select New_Tactica from TEMPLATES where Template_Id=" & cboTactics.SelectedValue).Rows(0).Item(0) = 0 Then
                    ' Drops the copy loop's trailing comma before running the outlet copy as its
                    ' own UPDATE.
                    sql = sql.Substring(0, sql.Length - 1)
                    sql = sql & " where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tactic_ID & ""
                    BD.QueryUpdate(sql)

                    Dim Alter As DataTable = BD.QueryView("select * from TEMPLATE_ALTER where Template_Id= " & cboTactics.SelectedValue)

                    sql = "update OUTL_TAC set "
                    Dim alt_qry As Boolean = False
                    ' Rule is inserted as a raw expression when SpecificValue is empty, and
                    ' SpecificValue is inserted as a quoted literal otherwise.
                    For i1 As Integer = 0 To Alter.Rows.Count - 1
                        If Alter.Rows(i1).Item("field").ToString.ToUpper = "TAC_TYPE" Then
                            alt_qry = True
                        End If
                        If NZ(Alter.Rows(i1).Item("SpecificValue"), "") = "" Then
                            sql = sql & Alter.Rows(i1).Item("field") & "=" & Alter.Rows(i1).Item("Rule") & ","
                        Else
                            sql = sql & Alter.Rows(i1).Item("field") & "='" & Alter.Rows(i1).Item("SpecificValue") & "',"
                        End If
                    Next
                    ' A rule that sets Tac_Type means only the trailing comma is removed.
                    ' Otherwise Tac_Type ='1' is appended after it.
                    If alt_qry Then
                        sql = sql.Substring(0, sql.Length - 1)
                    Else
                        sql = sql & "Tac_Type ='1'"
                    End If
                    sql = sql & " where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tactic_ID & ""
                    BD.QueryUpdate(sql)

                Else
                    ' Matches OUTL_TEMPLATE by comparing Plantilla_NAME with the selected template
                    ' value using LIKE.
                    dt1 = BD.QueryView("select * from OUTL_TEMPLATE where Plantilla_NAME like '" & cboTactics.SelectedValue & "'")

                    ' Re-read because the copy pass removed its matched columns from dt.
                    dt = BD.QueryView("Select * from OUTL_TAC limit 0")

                    dr = dt1.Rows(i)

                    ' The template's assignments are appended to the outlet copy still held in
                    ' sql. The excluded columns keep the outlet's values.
                    For Each Columna1 As DataColumn In dt1.Columns
                        match = False
                        If Columna1.ColumnName <> "ID" And
                            Columna1.ColumnName <> "OUTL_ID" And
                            Columna1.ColumnName <> "LONX_NUM" And
                            Columna1.ColumnName <> "LATY_NUM" And
                            Columna1.ColumnName <> "Plantilla_NAME" And
                            Columna1.ColumnName <> "ADDRESS1_TRAFFIC" And
                            Columna1.ColumnName <> "ADDRESS2_TRAFFIC" And
                            Columna1.ColumnName <> "DSL_ADR1_AADT_TRAFF" And
                            Columna1.ColumnName <> "DSL_ADR2_AADT_TRAFF" And
                            Columna1.ColumnName <> "CNG_ADDR1_TRAFF" And
                            Columna1.ColumnName <> "CNG_ADDR2_TRAFF" And
                            Columna1.ColumnName <> "ADDRESS1_BARRIER" And
                            Columna1.ColumnName <> "ADDRESS2_BARRIER" And
                            Columna1.ColumnName <> "ADDRESS1_THRU_LANES" And
                            Columna1.ColumnName <> "ADDRESS2_THRU_LANES" And
                            Columna1.ColumnName <> "ACCESS_2_PRIMARY_ST" And
                            Columna1.ColumnName <> "ACCESS_TO_3RD_STREET" And
                            Columna1.ColumnName <> "TACTIC_ID" Then

                            For Each dc2 As DataColumn In dt.Columns
                                If Columna1.ColumnName = dc2.ColumnName Then
                                    If Columna1.DataType Is Type.GetType("System.DateTime") Then
                                        If NZ(dr(Columna1.ColumnName), Date.Today) <> Date.Today Then
                                            sql = sql & dc2.ColumnName & "='" & AssembleDate(dr(Columna1.ColumnName)) & "',"
                                        End If

                                    Else

                                        If NZ(dr(Columna1.ColumnName).ToString, "-1") <> "-1" Then
                                            sql = sql & dc2.ColumnName & "='" & SqlText(dr(Columna1.ColumnName)) & "',"
                                        End If

                                    End If

                                    dt.Columns.Remove(dc2.ColumnName)
                                    match = True
                                    Exit For

                                End If
                            Next

                        End If
                    Next
                    ' Tac_Type '1' closes the list after the last pair's comma.
                    sql = sql & "Tac_Type ='1'"
                    sql = sql & " where OUTL_ID= " & OUTL_ID & " and TACTIC_ID=" & tactic_ID
                    BD.QueryUpdate(sql)
                End If
            End If
        Next
#End Region
    End Sub
    ''' <summary>
    ''' Skips events during binding. Otherwise it copies the template's display text into txtName as
    ''' a default tactic name.
    ''' </summary>
    Private Sub cboTactics_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboTactics.SelectedValueChanged
        If TypeOf cboTactics.SelectedValue Is DataRowView Then
            Exit Sub
        End If
        txtName.Text = cboTactics.Text

    End Sub


    ''' <summary>
    ''' Ticks every row with Boolean True, which the tick loops accept alongside 1.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        For i As Integer = 0 To DataGridView1.RowCount - 1
            Me.DataGridView1.Rows(i).Cells("Select").Value = True
        Next

        Me.Refresh()
    End Sub


    ''' <summary>
    ''' Unticks every row.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        For i As Integer = 0 To DataGridView1.RowCount - 1
            Me.DataGridView1.Rows(i).Cells("Select").Value = False
        Next

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Checks that a template is selected, then dispatches by mode. Any exception from the chosen
    ''' path is shown as a message, and rows already written before the failure stay in the
    ''' database.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Try
            ' A DataRowView value means the template combo is not yet usable, so nothing runs.
            If TypeOf cboTactics.SelectedValue Is DataRowView Then
                MsgBox("Please select a tactic template")
                Exit Sub
            End If
            If cboTactics.SelectedValue Is Nothing Then
                MsgBox("Please select the tactic template")
                Exit Sub
            End If

            ' Only mode 1 requires a name. Mode 3 also uses txtName but accepts it empty, in which
            ' case each description starts with a space.
            If RadioButton1.Checked Then

                If Me.txtName.Text.Length = 0 Then
                    MsgBox("Please insert the tactic name")
                    Exit Sub
                End If

                NewOneTactic()
            ElseIf RadioButton2.Checked Then
                ' Mode 2 needs a real TACTIC_ID in ComboBox1 before any outlet is added.
                If TypeOf ComboBox1.SelectedValue Is DataRowView Then
                    MsgBox("Please select the type of tactic ")
                    Exit Sub
                End If
                If ComboBox1.SelectedValue Is Nothing Then
                    MsgBox("Please select the type of tactic you wish to create")
                    Exit Sub
                End If

                ExistingOneTactic()
            ElseIf RadioButton3.Checked Then

                MultipleTactics()

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves all three radios, so it runs for both the unchecking and the checking
    ''' button. Because it reads only the current Checked states, the final visibility is the same
    ''' either way.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged, RadioButton2.CheckedChanged, RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            ComboBox1.Visible = False
            txtName.Visible = True
        ElseIf RadioButton2.Checked Then
            ComboBox1.Visible = True
            txtName.Visible = False
            ' Lists the tactics under the currently chosen folder and subfolder, sorted by
            ' description. ComboBox1 holds the TACTIC_ID as its value.
            FillComboBox(ComboBox1, BD.QueryView("Select TACTIC_ID, TACTIC_DESC FROM TACTIC WHERE level1='" & SqlText(cboFolder.SelectedValue) & "' and level2='" & SqlText(cboSubfolder.SelectedValue) & "' order by TACTIC_DESC"), False, "")
        ElseIf RadioButton3.Checked Then
            ComboBox1.Visible = False
            txtName.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the list of existing tactics in step with the subfolder, but only while mode 2 is
    ''' active.
    ''' </summary>
    Private Sub cboSubfolder_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSubfolder.SelectedValueChanged
        If RadioButton2.Checked Then
            FillComboBox(ComboBox1, BD.QueryView("Select TACTIC_ID, TACTIC_DESC FROM TACTIC WHERE level1='" & SqlText(cboFolder.SelectedValue) & "' and level2='" & SqlText(cboSubfolder.SelectedValue) & "' order by TACTIC_DESC"), False, "")
        End If
    End Sub

    ''' <summary>
    ''' Reloads the grid with TextBox1 used verbatim as the where clause, or with all outlets when
    ''' it is empty. Unlike Load, the filtered queries have no ORDER BY, nothing is pre-ticked, and
    ''' headers and formats are not redone.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim who As String = "TYPE_OF_OPERATION"
        If Model = "JPCST" Then

            If TextBox1.Text.Length = 0 Then
                Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME as Name, " _
                                      & "P1_BR_NAME as Brand, ADDRESS as Address," _
                                      & "if(" & Language & " = '',CODE_NAME," & Language & ") as Type_Oper  from OUTL " _
                                      & "left join LK on (TYPE_OF_OPERATION=BASE_CODE and LK_GRP_NAME='TYPE_OF_OPERATION') " _
                                      & " order by OUTL_ID")

            Else
                Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME as name, " _
                                       & "P1_BR_NAME as Brand, ADDRESS as Address," _
                                       & "if(" & Language & " = '',CODE_NAME," & Language & ") as Type_Oper  from OUTL " _
                                       & "left join LK on (TYPE_OF_OPERATION=BASE_CODE and LK_GRP_NAME='TYPE_OF_OPERATION') where " _
                                       & TextBox1.Text & "")
            End If

        Else
            If TextBox1.Text.Length = 0 Then
                Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME as Name, " _
                                      & "P1_BR_NAME as Brand, ADDRESS_PRIMARY as Address," _
                                      & "if(" & Language & " = '',CODE_NAME," & Language & ") as Type_Oper  from OUTL " _
                                      & "left join LK on (TYPE_OF_OPERATION=BASE_CODE and LK_GRP_NAME='" & who & "') " _
                                      & " order by OUTL_ID")
            Else
                Me.DataGridView1.DataSource = BD.QueryView("select OUTL_ID, OUTL_NAME as name, " _
                                        & "P1_BR_NAME as Brand, ADDRESS_PRIMARY as Address," _
                                        & "if(" & Language & " = '',CODE_NAME," & Language & ") as Type_Oper  from OUTL " _
                                        & "left join LK on (TYPE_OF_OPERATION=BASE_CODE and LK_GRP_NAME='" & who & "') where " _
                                        & TextBox1.Text & " ")

            End If

        End If

        ' Renumbers the row headers for the new row set.
        ApplyNumber2AllRows()

    End Sub

    ''' <summary>
    ''' Opens the template editor modally, then reloads the template list so new or edited templates
    ''' appear. The reloaded first entry still has value 0 but its text is 'Closed'.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim ff As New FrmTemplates
        ff.ShowDialog()
        FillComboBox(cboTactics, BD.QueryView("select 0, 'Closed' UNION (select distinct Template_ID, Template_NAME from TEMPLATES where For_Tactics=1 order by Template_NAME)"), True, "")

    End Sub
    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal. For
    ''' example, O'Brien\x becomes O''Brien\\x. Convert.ToString turns Nothing and DBNull into an
    ''' empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("\", "\\").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Writes 1-based numbers into the row headers. Row i gets i + 1.
    ''' </summary>
    Private Sub ApplyNumber2AllRows()
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            DataGridView1.Rows(i).HeaderCell.Value = String.Format("{0}", i + 1)
        Next
    End Sub
End Class
