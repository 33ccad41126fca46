' Loads an outlet or tactic record into a tabbed editor form, binds each control to a column
' through its Tag, and tracks unsaved edits. On load it chooses the rating lookup group, caches
' the lookup table, and fills the template and tactic-type lists. It then queries dt_ROData and
' either creates a new record or finds the row for myOutlID and fills the form. A selector hosted
' in the toolstrip lists the rows of dt_ROData; picking one resets the shared dr_ROData and
' refills every control through Fill_Form and getData. Change handlers are attached only after the
' first fill, and FormClosing asks before discarding edits while is_Dirty is set.
Imports Syncfusion.Windows.Forms
Partial Public Class frmRO_JP_Planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Current row read by getData, Clear_Form and Fill_Form; it is Shared, so every instance of
    ''' this form sees the same row.
    ''' </summary>
    Private Shared dr_ROData As DataRow

    ''' <summary>
    ''' While is_Dirty is set, answering No cancels the close; answering Yes, or having no edits,
    ''' lets the form close.
    ''' </summary>
    Private Sub RO_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        If is_Dirty Then
            Dim result As MsgBoxResult = MsgBox("There is unsaved changes, you want to leave?", vbYesNo, "Some Changed")
            If result = MsgBoxResult.No Then
                e.Cancel = True
            Else
            End If
        Else
        End If


    End Sub


    ''' <summary>
    ''' Only stores the flag in entro; nothing else in this class reads it.
    ''' </summary>
    Public Sub INI(ByVal entr As Boolean)

        entro = entr
    End Sub

    Private Sub RO_Entry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Versions above 6 hide the rice licence check box and its label.
        If Version1 > 6 Then
            chbLicenseRice.Visible = False
            lblLicenseRice.Visible = False
        End If
        If Version1 >= 8 Then
            ' LookUp must be set before getData runs, because it filters tabComboDORVANEX by this
            ' group name.
            cboAcc_rate.LookUp = "DORVANEX_NEW_RATING"
            cboVis_rate.LookUp = "DORVANEX_NEW_RATING"
            cboBuildapar_rate.LookUp = "DORVANEX_NEW_RATING"
        Else
            cboAcc_rate.LookUp = "DORVANEX_RATING"
            cboVis_rate.LookUp = "DORVANEX_RATING"
            cboBuildapar_rate.LookUp = "DORVANEX_RATING"
        End If
        ' Caches all lookup rows as code, name and group; the name comes from the column named by
        ' Language, or CODE_NAME when that column is empty. getData filters this cache per combo
        ' by its LookUp group.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by LK_GRP_NAME,BASE_CODE")
        ' Emptied so that no rows or columns from an earlier load remain when the branches below
        ' do not requery it.
        dt_ROData.Rows.Clear()
        dt_ROData.Columns.Clear()
        Dim tTemplate As DataTable = BD.queryDataTable("Select Plantilla_NAME From OUTL_TEMPLATE;")
        Dim selRow As Integer
        Dim HostMarket As ToolStripControlHost
        With cbo_Templates
            .Items.Clear()
            For ssc As Integer = 0 To tTemplate.Rows.Count - 1
                .Items.Add(tTemplate.Rows(ssc)(0))
            Next
            .Visible = True
        End With
        ' Ordered by BASE_CODE so that a list index matches the TAC_TYPE value applied at load and
        ' in Fill_Form.
        tTemplate = BD.queryDataTable("select  if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK where LK_GRP_NAME like 'TACTIC_TYPE' order by BASE_CODE")
        With Tipo_Tactica
            .Items.Clear()
            For ssc As Integer = 0 To tTemplate.Rows.Count - 1
                .Items.Add(tTemplate.Rows(ssc)(0))
            Next
            .Visible = True
        End With
        Tipo_Tactica.SelectedIndex = 0
        ' Tactic mode shows Save and hides CreateTactic, then clears the flag so the next load
        ' acts as a plain outlet unless it is set again.
        If IS_THIS_A_TACTIC Then
            Save.Visible = True
            If Not New_EDS Then
                dt_ROData = BD.QueryView("SELECT * from OUTL_TAC WHERE OUTL_ID=" & myOutlID & " and TACTIC_ID=" & myTacticID & " Order by OUTL_ID;")
                If dt_ROData.Rows.Count = 0 Then
                    ' Fallback to the plain outlet row, with TAC_TYPE added as 0 so the later
                    ' reads of that column still find it.
                    dt_ROData = BD.QueryView("SELECT *,0 as TAC_TYPE from OUTL Where OUTL_ID=" & myOutlID & ";")
                    If dt_ROData.Rows.Count = 0 Then
                        ' Exiting here leaves the selector, help text and change tracking unset
                        ' up.
                        MsgBox("ERROR: doesn't found Cstore")
                        Exit Sub
                    End If
                End If
                Me.Tipo_Tactica.SelectedIndex = dt_ROData.Rows(0)("TAC_TYPE")
            End If
            Me.Tipo_Tactica.Visible = True
            Me.CreateTactic.Visible = False
            IS_THIS_A_TACTIC = False
        Else
            dt_ROData = BD.QueryView("SELECT * from OUTL where OUTL_ID=" & myOutlID & " Order by OUTL_ID;")
            Save.Visible = False
            CreateTactic.Visible = True
        End If
        ' The brand column is selected twice, so each item's ID and Display are both the brand
        ' name, after a leading empty item.
        FillComboBox(cboCVSBrand, BD.QueryView("select Distinct P1_BR_NAME,P1_BR_NAME from OUTL Order by P1_BR_NAME;"), True)
        FillComboBox(cboEX_KANJI_BRAND, BD.QueryView("select Distinct EX_KANJI_BRAND,EX_KANJI_BRAND from OUTL Order by EX_KANJI_BRAND;"), True)

        ' A new record hides the selector and the tactic type, creates the record through
        ' Create_New_EDS, and clears the flag.
        If New_EDS Then
            Me.mycomboicon.Visible = False
            Me.Tipo_Tactica.Visible = False
            Create_New_EDS()
            New_EDS = False
        Else
            Me.mycomboicon.Visible = True
            Me.Tipo_Tactica.Visible = True
            Find_Site_Fill_Form()
        End If
        mycomboicon.Width = 200
        HostMarket = New ToolStripControlHost(mycomboicon)
        With ToolStrip1
            .SuspendLayout()
            ' Inserting at index 4 needs at least four items already on ToolStrip1.
            .Items.Insert(4, HostMarket)
            .ResumeLayout()
        End With
        With mycomboicon
            .ImageList = ImageList1
            .Items.Clear()
            Dim row2 As Integer
            ' Each item reads "id / name", with an icon index from Key_Num of the brand. If no row
            ' matches myOutlID, selRow stays 0 and dr_ROData ends on the first row.
            For row2 = 0 To dt_ROData.Rows.Count - 1
                dr_ROData = dt_ROData.Rows(row2)
                .Items.Add(New ComboBoxIconItem(dr_ROData("OUTL_ID") & " / " & dr_ROData("OUTL_NAME"), Key_Num(CStr(dr_ROData("P1_BR_Name")), 1)))
                If dr_ROData("OUTL_ID") = myOutlID Then
                    .SelectedIndex = row2
                    selRow = row2
                End If
            Next
            dr_ROData = dt_ROData.Rows(selRow)
            .DropDownWidth = 62
        End With
        ' Attached only after the item list is built, so adding items does not trigger a refill.
        AddHandler mycomboicon.SelectedValueChanged, AddressOf COMBOICON_CHANGED_INDEX
        mycomboicon.SelectedIndex = selRow
        Set_Error_Mesages()
        ' Attached after the initial fill, so loading values into controls does not set is_Dirty.
        AddDirtyEvent(Me)
        Dim aCntl As Object
        Dim i As Integer
        ' Help text is set only on non-label controls that sit directly inside a GroupBox on a tab
        ' page. Each key is "HELP_" plus the control's Tag.
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each aCntl In TabControl1.TabPages.Item(i).Controls
                If TypeName(aCntl) = "GroupBox" Then
                    For Each aCntlox As Control In aCntl.Controls
                        If TypeName(aCntlox) <> "Label" And Not aCntlox Is Nothing Then
                            HelpProvider1.SetHelpString(aCntlox, Translated_Str("HELP_" & aCntlox.Tag))
                            HelpProvider1.SetShowHelp(aCntlox, True)
                        End If
                    Next
                End If
            Next
        Next
        ' The same help text is used whatever Language is.
        HelpProvider1.SetHelpString(ComboBox11, Honduras_Var.IIf(Language = "JAPANESE", "Estimate the size of the lot and mark the appropriate circles. Lot Size is the total size of the property developed or perceived by the customer as being used for the sale of petroleum and other related products such as auto repair, car wash, convenience food, or truck plaza.", "Estimate the size of the lot and mark the appropriate circles. Lot Size is the total size of the property developed or perceived by the customer as being used for the sale of petroleum and other related products such as auto repair, car wash, convenience food, or truck plaza."))
        HelpProvider1.SetShowHelp(ComboBox11, True)
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively and hooks the change event of each editable control type
    ''' to SetIsDirty.
    ''' </summary>
    Private Sub AddDirtyEvent(ctrl As Control)
        For Each c As Control In ctrl.Controls
            ' Enlace para TextBox
            If TypeOf c Is TextBox Then
                Dim txtDirty As TextBox
                txtDirty = c
                AddHandler txtDirty.TextChanged, AddressOf SetIsDirty
            End If

            ' Enlace para ComboBox
            If TypeOf c Is ComboBox Then
                Dim cboDirty As ComboBox
                cboDirty = c
                AddHandler cboDirty.SelectedIndexChanged, AddressOf SetIsDirty
            End If

            If TypeOf c Is ComboDORVANEX Then
                Dim cboDirty As ComboDORVANEX
                cboDirty = c
                AddHandler cboDirty.SelectedIndexChanged, AddressOf SetIsDirty
            End If

            ' Enlace para CheckBox
            If TypeOf c Is CheckBox Then
                Dim chkDirty As CheckBox
                chkDirty = c
                AddHandler chkDirty.CheckedChanged, AddressOf SetIsDirty
            End If

            ' Enlace para RadioButton
            If TypeOf c Is RadioButton Then
                Dim chkDirty As RadioButton
                chkDirty = c
                AddHandler chkDirty.CheckedChanged, AddressOf SetIsDirty
            End If

            ' Llamada recursiva para agregar evento Dirty 
            If c.Controls.Count > 0 Then AddDirtyEvent(c)
        Next
    End Sub

    ''' <summary>
    ''' Only ever sets the flag to True; COMBOICON_CHANGED_INDEX restores the earlier value around
    ''' its refill.
    ''' </summary>
    Private Sub SetIsDirty(sender As Object, e As EventArgs)
        is_Dirty = True
    End Sub

    ''' <summary>
    ''' Only digits (codes 48 to 57) and backspace (8) get through. For example, '5' (53) passes and
    ''' '-' (45) is blocked.
    ''' </summary>
    Private Sub EventKeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then e.Handled = True
        If Asc(e.KeyChar) = 8 Then e.Handled = False
    End Sub

    ''' <summary>
    ''' Takes the outlet ID from the selector text before the first slash, then refills the form
    ''' from the row whose OUTL_ID matches it.
    ''' </summary>
    Private Sub COMBOICON_CHANGED_INDEX(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim row2 As Integer
        For row2 = 0 To dt_ROData.Rows.Count - 1
            dr_ROData = dt_ROData.Rows(row2)
            If IsDBNull(Me.mycomboicon.Text) Then Exit Sub
            Dim pos As Integer
            pos = 0
            Dim aste As Integer
            aste = Len(NZ(Val(Me.mycomboicon.Text), 1))
            ' For "1234 / Shop" the slash is at position 6, so Mid takes the first 5 characters,
            ' "1234 ". Text without a slash is taken whole.
            pos = InStr(1, Me.mycomboicon.Text, "/")
            If pos = 0 Then
                myOutlID = Me.mycomboicon.Text
            Else
                myOutlID = Mid(Me.mycomboicon.Text, 1, pos - 1)
            End If


            If dr_ROData("OUTL_ID").ToString = myOutlID.ToString Then
                Current_Row = row2
                NEW_RECORD = False
                ' Fill_Form changes control values, which fires SetIsDirty, so the earlier state
                ' is saved and restored; switching rows alone therefore does not count as an edit.
                Dim wasDirty As Boolean = is_Dirty
                Fill_Form()
                Set_Error_Mesages()
                is_Dirty = wasDirty
                Exit For
            Else
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets the direct children of each tab page; controls inside GroupBoxes are not reached.
    ''' Text boxes whose Tag starts with "#" get 0, other text boxes get an empty string, lookup
    ''' combos lose their items, and check boxes are unchecked.
    ''' </summary>
    Private Sub Clear_Form()
        Dim aCntl As Control
        Dim i As Integer
        For i = 0 To TabControl1.TabPages.Count - 1
            For Each aCntl In TabControl1.TabPages.Item(i).Controls
                cntl = aCntl
                If TypeOf cntl Is ComboDORVANEX Then
                    combo = cntl
                    combo.Items.Clear()
                    combo.SelectedIndex = -1
                ElseIf TypeOf cntl Is TextBox Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        cntl.Text = 0
                    Else
                        cntl.Text = ""
                    End If

                ElseIf TypeOf cntl Is CheckBox Then
                    myCheckbox = cntl
                    myCheckbox.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
            Next
        Next i

        ' Needs dr_ROData to be set already, because the title is built from it.
        Me.Text = "EDS Attributes: " & dr_ROData.Item("OUTL_ID") & " / " & dr_ROData.Item("Outl_Name")

    End Sub

    ''' <summary>
    ''' Binds the combo to a new two-column string table (ID, Display) copied from the first two
    ''' columns of tb. If FirstEmpty is set, a leading row with ID "0" and the given Text, or an
    ''' empty string, is added.
    ''' </summary>
    Public Sub FillComboBox(ByVal Combo As ComboBox, ByVal tb As DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        Dim myComboDt As New DataTable  'create a data table to obtain distinct values
        Dim myColumn As DataColumn


        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.String")
        myColumn.ColumnName = "ID"
        myComboDt.Columns.Add(myColumn)

        myColumn = New DataColumn
        myColumn.DataType = System.Type.GetType("System.String")
        myColumn.ColumnName = "Display"
        myComboDt.Columns.Add(myColumn)

        If FirstEmpty Then
            Dim myRow As DataRow = myComboDt.NewRow()
            myRow.Item(0) = 0
            If Text = "" Then myRow.Item(1) = "" Else myRow.Item(1) = Text
            myComboDt.Rows.Add(myRow)
        End If
        Dim i As Integer = 0
        Try
            While i < tb.Rows.Count
                Dim myRow As DataRow = myComboDt.NewRow()
                myRow.Item(0) = tb.Rows(i).Item(0)
                myRow.Item(1) = tb.Rows(i).Item(1)
                myComboDt.Rows.Add(myRow)
                i = i + 1
            End While
            Combo.DataSource = myComboDt
            Combo.ValueMember = "ID" 'ValueMember is what the combobox recognizes as its internal values
            Combo.DisplayMember = "Display"
        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub

    ''' <summary>
    ''' Loads one control from dr_ROData, using its Tag as the column name.
    ''' </summary>
    Public Sub getData(ByVal cntl As Control)
        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If
                ' This is the table's own DefaultView, so the RowFilter stays set on
                ' tabComboDORVANEX after the call; ToTable copies only the filtered rows.
                Dim tempView As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                tempView.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If tempView.Count > 0 Then
                    FillComboBox(combo, tempView.ToTable, False)
                    If combo.Tag <> "" Then
                        ' A DBNull column selects value 0.
                        combo.SelectedValue = Honduras_Var.IIf(IsDBNull(dr_ROData.Item(combo.Tag)), 0, dr_ROData.Item(combo.Tag))
                    End If

                End If
            ElseIf TypeOf cntl Is ComboBox Then
                cntl.Text = NZ(dr_ROData.Item(cntl.Tag), "")
            ElseIf TypeOf cntl Is TextBox Then
                ' A Tag of "" or "#" is skipped. A Tag of "#COL" reads column COL as a number:
                ' latitude and longitude are shown raw, and other numbers are rounded with N0, so
                ' 12345.6 shows as "12,346" in an English culture.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = NZ(dr_ROData.Item(Strings.Right(cntl.Tag, (Len(cntl.Tag)) - 1)), 0)
                        Else
                            Dim myNumber As Double
                            myNumber = Double.Parse(Class1.NZ(dr_ROData.Item(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            cntl.Text = myNumber.ToString("N0", Globalization.CultureInfo.CurrentCulture.NumberFormat)
                        End If

                    Else
                        cntl.Text = NZ(dr_ROData.Item(cntl.Tag), "")
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Checked only when the column equals 1; a null counts as 0 and leaves the box
                ' unchecked.
                If NZ(dr_ROData.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = System.Windows.Forms.CheckState.Checked
                Else
                    myCheckbox.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    If NZ(dr_ROData.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the tactic type from TAC_TYPE, then passes to getData each direct child of a tab page,
    ''' or the children of a GroupBox one level deep. An exception stops the remaining controls, but
    ''' the title is still set.
    ''' </summary>
    Private Sub Fill_Form()
        Try
            Tipo_Tactica.SelectedIndex = dr_ROData("TAC_TYPE")
            Dim aCntl As Control
            Dim i As Integer
            For i = 0 To TabControl1.TabPages.Count - 1
                For Each aCntl In TabControl1.TabPages.Item(i).Controls
                    If TypeName(aCntl) = "GroupBox" Then
                        For Each aCntlx As Control In aCntl.Controls
                            getData(aCntlx)
                        Next
                    Else
                        getData(aCntl)
                    End If
                Next aCntl
            Next i
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Me.Text = "Store Attributes: " & dr_ROData.Item("OUTL_ID") & " / " & dr_ROData.Item("Outl_Name")


    End Sub

    ''' <summary>
    ''' Compares OUTL_ID numerically with myOutlID and fills from the first match. If nothing
    ''' matches, nothing is filled and dr_ROData is left on the last row.
    ''' </summary>
    Private Sub Find_Site_Fill_Form()
        If Not IsDBNull(myOutlID) Then
            Dim row2 As Integer
            For row2 = 0 To dt_ROData.Rows.Count - 1
                dr_ROData = dt_ROData.Rows(row2)
                If CDbl(dr_ROData("OUTL_ID").ToString) = myOutlID Then
                    Current_Row = row2
                    Fill_Form()
                    Exit Sub
                End If
            Next
        Else
            ' This branch fills from dr_ROData as already set; it does not reassign it.
            Current_Row = 0
            Fill_Form()
        End If
    End Sub

    ''' <summary>
    ''' Queries the Errores table and reads its first row into a local; nothing on the form changes.
    ''' </summary>
    Private Sub Error_Checks()
        Dim Errores_Tab As DataTable = BD.QueryView("SELECT * from Errores;")
        Dim Res_Tab As DataRow
        If Errores_Tab.Rows.Count > 0 Then
            For row2 As Integer = 0 To Errores_Tab.Rows.Count - 1
                Res_Tab = Errores_Tab.Rows(0)
            Next
        End If
    End Sub
End Class
