' Fills every control on Panel1 from the data row dr, using each control's Tag (or BCGfield) as
' the column name, and compares that value with the same column in dr2. Where the two rows differ,
' the control turns Chocolate and its tooltip shows dr2's value. dr, dr2 and tabComboDORVANEX must
' be loaded before Fill_Form runs. Shared fields such as comboBCGa, combo, radioDORVANEX and
' myCheckbox hold whichever control is being handled.
Imports System.Globalization

Partial Public Class frmOnePAGERprint2
    Inherits System.Windows.Forms.Form

    Private Sub Fill_Form()
        'Aqui es dond POBLAMOS LOS TEXTBOX
        Try
            For Each ctrl As Object In Panel1.Controls
                If TypeOf ctrl Is ComboDORVANEX Then
                    comboBCGa = ctrl
                    If comboBCGa.DataSource Is Nothing Then 'THERE IS NO DATA SO JUST REFILL
                    Else
                        'I DONT UNDERSTAND WHY i have to empty the  datasource before
                        comboBCGa.DataSource.Clear()

                    End If

                    ' RowFilter is set on the table's shared default view, so each ComboDORVANEX
                    ' replaces the previous filter.
                    Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' The filter keeps only the lookup rows whose group name matches this combo's
                    ' LookUp property.
                    dv.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"

                    ''FIRST TRY TO LOAD THE CORRECT LOOKUP
                    If dv.Count > 0 Then
                        FillComboBox(comboBCGa, dv.ToTable, False, "")


                        If comboBCGa.Tag = "" Then
                        Else
                            ' A null column selects value 0.
                            comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                        End If


                    End If


                    ' Nothing is highlighted when the combo has no Tag or when both rows hold the
                    ' same value, with null counting as 0.
                    If comboBCGa.Tag = "" OrElse Class1.NZ(dr(comboBCGa.Tag), 0) = Class1.NZ(dr2(comboBCGa.Tag), 0) Then

                    Else
                        ''DISPLAY THE ORIGINAL NOT FILTERABLE VALUE

                        If IsDBNull(dr2(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            ' This briefly selects dr2's value so that Text gives its display
                            ' label for the tooltip.
                            comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)

                        End If

                        ToolTip1.SetToolTip(comboBCGa, IIf(IsDBNull(dr2(comboBCGa.Tag)), "NULL", comboBCGa.Text))


                        ' This restores dr's value after the tooltip text has been captured.
                        comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                        comboBCGa.ForeColor = Color.Chocolate

                    End If

                ElseIf TypeOf ctrl Is ComboBox Then
                    combo = ctrl
                    combo.Items.Clear()   'This line is important when re deal with same Dta like item source cxomes EMPTY items.
                    combo.Items.AddRange(DLookup_Array(combo.Tag))

                    ' dr2's value is selected first only so that combo.Text holds its label for
                    ' the tooltip. It is replaced by dr's value below.
                    combo.SelectedIndex = NZ(dr2(combo.Tag), 0) ''This LINE POBLATES
                    If NZ(dr(combo.Tag), 0) = NZ(dr2(combo.Tag), 0) Then

                    Else
                        ToolTip1.SetToolTip(combo, combo.Text)

                        combo.ForeColor = Color.Chocolate

                    End If

                    combo.SelectedIndex = NZ(dr(combo.Tag), 0) ''This line RE POBLATES WITH HIGHLIGHT

                ElseIf TypeOf ctrl Is TextBox Then
                    ' A Tag starting with "#" marks a numeric column. The column name is the Tag
                    ' without the "#", so "#AMOUNT" reads column AMOUNT.
                    If (Strings.Left((ctrl.Tag), 1) = "#") Then
                        'TEXTBOX POBLATION
                        If ctrl.Tag.ToString.ToUpper = "#LATY_NUM" Or ctrl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ' Coordinates are shown exactly as stored, with no number formatting.
                            ctrl.Text = NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0)

                        Else
                            Dim varmoney As Double = Double.Parse(CStr(NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0)))
                            ' "N0" rounds to whole numbers with group separators. For example,
                            ' 1234567.6 becomes "1,234,568" in an en-US culture.
                            ctrl.Text = varmoney.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)

                        End If



                        ' The raw values are compared, not the formatted text.
                        If NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(ctrl, (NZ(dr2(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0)))

                            ctrl.ForeColor = Color.Chocolate
                        End If

                    Else
                        ctrl.Text = NZ(dr(ctrl.Tag), "")

                        ' Both values are compared as strings, and null becomes "0".
                        If CStr(NZ(dr(ctrl.Tag), 0)) <> CStr(NZ(dr2(ctrl.Tag), 0)) Then
                            ToolTip1.SetToolTip(ctrl, (NZ(dr2(ctrl.Tag), "")))

                            ctrl.ForeColor = Color.Chocolate
                        End If

                    End If

                ElseIf TypeOf ctrl Is GroupBox Then

                    ' Inside a GroupBox, only RadioButtonDORVANEX controls are handled. Any other
                    ' child is ignored.
                    For Each ctrl2 As Object In ctrl.Controls

                        If TypeOf ctrl2 Is RadioButtonDORVANEX Then
                            radioDORVANEX = ctrl2

                            If radioDORVANEX.BCGfield.Length > 0 Then
                                ' The radio is checked when the column value equals its Tag. It is
                                ' never unchecked here.
                                If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                    radioDORVANEX.Checked = True

                                End If
                                If NZ(dr(radioDORVANEX.BCGfield), 0) <> NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                                    ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2(radioDORVANEX.BCGfield), "0"))
                                    radioDORVANEX.ForeColor = Color.Chocolate
                                End If
                            End If
                        End If
                    Next

                ElseIf TypeOf ctrl Is CheckBox Then
                    myCheckbox = ctrl
                    ' Only a value of exactly 1 checks the box. Null becomes 0 and leaves it
                    ' unchecked.
                    If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked

                    End If
                    If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, (NZ(dr2(ctrl.Tag), "")))
                        myCheckbox.ForeColor = Color.Chocolate
                    End If

                End If

            Next
            ' The window title is built from dr's OUTL_ID and Outl_Name columns.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

        Catch ex As Exception
            ' Any exception stops the loop, so the controls after the failing one stay unfilled.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
