Imports System.Data.OleDb
Imports GMap.NET
Imports GMap.NET.WindowsForms

Partial Public Class frmGasLat
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Builds one INSERT into OUTL_TAC from the form, taking each column name from a control's Tag
    ''' and its value from the control, then sends it through BD.QueryInsert. Each handled control
    ''' adds one entry to both fields1 and fields2, so the two lists stay in step; skipped radio
    ''' buttons add to neither.
    ''' </summary>
    Private Sub Create_Alter_EDS()


        ' Runs before the walk, so if TextBox90 is one of the walked controls, its column is
        ' inserted with the current GAS brand text.
        TextBox90.Text = cboGASBrand.Text

        Dim comboDORVANEX_ As ComboDORVANEX
        Dim comboBoxCtl As ComboBox

        Dim fields1 As String = "insert into OUTL_TAC ("
        Dim fields2 As String = " values ("
        Dim sql3, field2 As String
        field2 = ""
        ' Walks each tab page and descends one level into GroupBoxes; controls nested deeper are
        ' not written.
        For iCounter = 0 To TabControl1.TabPages.Count - 1

            For Each cntl In TabControl1.TabPages(iCounter).Controls
                If TypeName(cntl) = "GroupBox" Then 'riporta la outl
                    For Each c As Control In cntl.Controls
                        ' Tested before ComboBox, so a control that matches both takes the
                        ' SelectedValue branch; a Nothing value is sent as 0.
                        If TypeOf c Is ComboDORVANEX Then
                            comboDORVANEX_ = c
                            fields1 = fields1 & comboDORVANEX_.Tag & ","
                            fields2 = fields2 & QCONTROL_JP.Isnothing(comboDORVANEX_.SelectedValue, 0) & ","
                        ElseIf TypeOf c Is ComboBox Then
                            ' Inside group boxes the Tag is used as the column name as it stands,
                            ' with no "#" or "%" handling, and the text is always quoted.
                            comboBoxCtl = c
                            fields1 = fields1 & comboBoxCtl.Tag & ","
                            ' Single quotes are doubled so text such as it's stays one SQL
                            ' literal, 'it''s'.
                            fields2 = fields2 & "'" & comboBoxCtl.Text.Replace("'", "''") & "',"
                        ElseIf TypeOf c Is TextBox Then
                            If (Microsoft.VisualBasic.Left(c.Tag, 1) = "#") Then
                                fields1 = fields1 & Microsoft.VisualBasic.Right(c.Tag, Len(c.Tag) - 1) & ","
                                ' A "#" tag loses its prefix for the column name, and the value is
                                ' unquoted. Blank text becomes 0; otherwise Str writes "." as the
                                ' decimal separator and a leading space, so 12.5 becomes " 12.5".
                                ' Text that is not a number throws before anything is inserted.
                                fields2 = fields2 & If(c.Text.Trim = "", "0", Str(Double.Parse(c.Text))) & ","
                            Else
                                fields1 = fields1 & c.Tag & ","
                                fields2 = fields2 & "'" & c.Text.Replace("'", "''") & "',"
                            End If
                        ElseIf TypeOf c Is CheckBox Then
                            myCheckbox = c
                            fields1 = fields1 & myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                fields2 = fields2 & 1 & ","
                            Else
                                fields2 = fields2 & 0 & ","
                            End If
                        ElseIf TypeOf c Is RadioButton Then
                            myRadioButton = c
                            ' A Nothing Tag compares equal to "" in VB, so untagged buttons are
                            ' skipped; Continue For on the next line moves to the next control in
                            ' this group box.
                            If myRadioButton.Tag <> "" Then
                                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Continue For
                                fields1 = fields1 & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    fields2 = fields2 & 1 & ","
                                Else
                                    fields2 = fields2 & 0 & ","
                                End If
                            End If
                        End If
                    Next

                    Continue For

                End If

                If TypeOf cntl Is ComboDORVANEX Then
                    comboDORVANEX_ = cntl
                    fields1 = fields1 & comboDORVANEX_.Tag & ","
                    fields2 = fields2 & "'" & QCONTROL_JP.Isnothing(comboDORVANEX_.SelectedValue, 0) & "',"
                ElseIf TypeOf cntl Is ComboBox Then
                    comboBoxCtl = cntl
                    ' "%" strips the prefix and stores the quoted text. "#" strips it and stores
                    ' the unquoted SelectedIndex, e.g. Tag "#COL" with the third item chosen gives
                    ' COL = 2, and -1 when nothing is selected.
                    If (Microsoft.VisualBasic.Left(comboBoxCtl.Tag, 1) = "%") Then
                        fields1 = fields1 & Microsoft.VisualBasic.Right(comboBoxCtl.Tag, Len(comboBoxCtl.Tag) - 1) & ","
                        fields2 = fields2 & "'" & comboBoxCtl.Text.Replace("'", "''") & "',"
                    ElseIf (Microsoft.VisualBasic.Left(comboBoxCtl.Tag, 1) = "#") Then
                        fields1 = fields1 & Microsoft.VisualBasic.Right(comboBoxCtl.Tag, Len(comboBoxCtl.Tag) - 1) & ","
                        fields2 = fields2 & comboBoxCtl.SelectedIndex & ","
                    Else
                        fields1 = fields1 & comboBoxCtl.Tag & ","
                        fields2 = fields2 & "'" & comboBoxCtl.Text.Replace("'", "''") & "',"
                    End If
                ElseIf TypeOf cntl Is TextBox Then
                    If (Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#") Then
                        fields1 = fields1 & Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                        If IsDBNull(cntl.Text) Or cntl.Text.Trim = "" Then
                            fields2 = fields2 & "0" & ","
                        Else
                            fields2 = fields2 & Str(Double.Parse(cntl.Text)) & ","
                        End If
                    Else
                        fields1 = fields1 & cntl.Tag & ","
                        fields2 = fields2 & "'" & cntl.Text.Replace("'", "''") & "',"
                    End If
                ElseIf TypeOf cntl Is CheckBox Then
                    myCheckbox = cntl
                    fields1 = fields1 & myCheckbox.Tag & ","
                    If myCheckbox.CheckState = CheckState.Checked Then
                        fields2 = fields2 & 1 & ","
                    Else
                        fields2 = fields2 & 0 & ","
                    End If
                ElseIf TypeOf cntl Is RadioButton Then
                    myRadioButton = cntl
                    If myRadioButton.Tag <> "" Then
                        ' Here Continue For moves on to the next control on the tab page.
                        If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Continue For
                        fields1 = fields1 & myRadioButton.Tag & ","
                        If myRadioButton.Checked Then
                            fields2 = fields2 & 1 & ","
                        Else
                            fields2 = fields2 & 0 & ","
                        End If
                    End If
                End If
            Next
        Next

        ' The three fixed columns close the lists; Tipo_de_Tactica is set by
        ' Create_Alter_Tac_Click from the chosen tactic type before this sub is called.
        fields1 &= "Tac_Type,"
        fields2 &= Tipo_de_Tactica & ","

        fields1 &= "TACTIC_ID,"
        fields2 &= New_Tactic_id & ","

        fields1 &= "PMT_POST_PAY)"
        fields2 &= 1 & ")"

        ' The result has the form insert into OUTL_TAC (a,b,...,PMT_POST_PAY) values (...,1).
        sql3 = fields1 + fields2
        BD.QueryInsert(sql3)

    End Sub

    ''' <summary>
    ''' Copies the current row dr into every control through getData, using the same one-level walk
    ''' as Create_Alter_EDS, so dr must already hold the row; then titles the form with the outlet's
    ''' ID and name.
    ''' </summary>
    Private Sub Fill_Form()

        For iCounter = 0 To TabControl1.TabPages.Count - 1

            For Each ctl As Object In TabControl1.TabPages(iCounter).Controls
                If TypeName(ctl) = "GroupBox" Then
                    For Each c As Object In ctl.Controls
                        getData(c)
                    Next

                    Continue For
                End If

                getData(ctl)
            Next
        Next
        Me.Text = Translated_Str("Atributos OUTL:") & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
    End Sub

    ''' <summary>
    ''' Sets one control from dr by its Tag, with the same prefix rules as Create_Alter_EDS: "#" is
    ''' stripped to get the column, and "%" on combos means plain text. Any error is reported, and
    ''' the caller moves on to the next control.
    ''' </summary>
    Public Sub getData(ByVal cntl As Control)

        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = cntl
                ' The empty Then branch means only an existing source is cleared.
                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If
                ' Filters the shared default view by the combo's LookUp group, and the filter
                ' stays in place afterwards. With no matching rows, no items are loaded and no
                ' value is selected.
                Dim vi As System.Data.DataView = Utilities.tabComboDORVANEX.DefaultView.Table.DefaultView
                vi.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"
                If vi.Count > 0 Then
                    FillComboBox(combo, vi.ToTable, False, "")
                    If combo.Tag <> "" Then
                        ' A null column selects value 0.
                        combo.SelectedValue = If(Not IsDBNull(dr.Item(combo.Tag)), dr.Item(combo.Tag), 0)
                    End If
                End If
            ElseIf TypeOf cntl Is ComboBox Then
                If (Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#") Then
                    comboBox_ = cntl
                    comboBox_.Items().Clear()
                    ' The item list comes from DLookup_Array on the stripped column name, and the
                    ' stored number is used as the index, so null selects the first item.
                    comboBox_.Items().AddRange(DLookup_Array(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    comboBox_.SelectedIndex = NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf (Microsoft.VisualBasic.Left(cntl.Tag, 1) = "%") Then
                    comboBox_ = cntl
                    ' Only the text is set; the item list is left unchanged.
                    comboBox_.Text = NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")
                Else
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items().AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = NZ(dr.Item(comboBox_.Tag), 0)
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' A Tag of "#" alone, or an empty one (Nothing compares equal to ""), leaves the
                ' text box untouched.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If (Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#") Then
                        ' Coordinates are shown unformatted so every digit is kept.
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            ' Type names containing "Int" (Int32, Int64 and the like) get N0 with
                            ' group separators, e.g. 12345 shows as 12,345 in an en-US culture.
                            ' Other values use "#.##": 3.14159 shows as 3.14, while 0, or a DBNull
                            ' read through NZ as 0, shows as an empty box.
                            If dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)).GetType.Name.ToString.Contains("Int") Then
                                Dim tmp As Integer = Integer.Parse(NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                                cntl.Text = tmp.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            Else
                                Dim tmp As Double = Double.Parse(NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                                cntl.Text = tmp.ToString("#.##", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            End If
                        End If
                    Else
                        cntl.Text = NZ(dr.Item(cntl.Tag), "")
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only a stored 1 checks the box; null and any other value clear it.
                If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' Exit Sub returns only for this control; Fill_Form carries on with the next
                    ' one.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub
                    If NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Appends the Tag with no separator, so a Tag naming a column missing from dr shows
            ' the error message followed by that column name.
            MsgBox(ex.Message & cntl.Tag)
        End Try

    End Sub
End Class
