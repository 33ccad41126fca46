Imports MySql.Data.MySqlClient
Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills one control from dr. Where dr and dr2 differ, the control is coloured Chocolate and
    ''' its tooltip shows the dr2 value. dr, dr2 and tabComboDORVANEX must be set before this is
    ''' called.
    ''' </summary>
    Sub fillControls(ByVal cntl1)

        If TypeOf (cntl1) Is ComboDORVANEX Then
            comboBCGa = cntl1
            If comboBCGa.DataSource Is Nothing Then

            Else
                ' The table bound by an earlier call is emptied before the combo is filled again
                ' for the current record.
                comboBCGa.DataSource.Clear()
            End If
            ' This is the table's own default view, so the RowFilter set below stays on
            ' tabComboDORVANEX after this call until the next call replaces it.
            Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
            ' The combo's LookUp names its lookup group, so only rows of that group feed the list.
            dv.RowFilter = "[LK_GRP_NAME] = '" + CType(comboBCGa, ComboDORVANEX).LookUp + "'"
            If dv.Count > 0 Then

                ' ToTable copies the filtered rows into a new table, so the combo's list is not
                ' affected when the shared view's filter changes later.
                FillComboBox(comboBCGa, dv.ToTable, False, "")
                If comboBCGa.Tag <> "" Then
                    ' A DBNull value in the current record selects value 0.
                    comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                End If
            Else

            End If

            ' The difference test uses the stored field values of dr and dr2, not the combo's
            ' current selection.
            If comboBCGa.Tag <> "" AndAlso NZ(dr(comboBCGa.Tag), 0) <> NZ(dr2(comboBCGa.Tag), 0) Then
                ' To show the dr2 value as readable text, the combo is switched to dr2's value
                ' just long enough to read its Text.
                If IsDBNull(dr2(comboBCGa.Tag)) Then
                    ToolTip1.SetToolTip(CType(comboBCGa, Control), "NULL")
                Else
                    comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                    ToolTip1.SetToolTip(CType(comboBCGa, Control), comboBCGa.Text)

                End If
                ' This switches the combo back to dr's value. Without it, the combo would keep
                ' showing dr2 after the tooltip is set.
                comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                comboBCGa.ForeColor = Color.Chocolate
            End If
        ElseIf TypeOf (cntl1) Is ComboBox Then

            combo = cntl1
            ' The field value is used as a list position, so a value of 2 selects the third item.
            ' dr2 is selected first only so that its text can be read for the tooltip.
            combo.SelectedIndex = NZ(dr2(combo.Tag), 0)
            If NZ(dr(combo.Tag), 0) <> NZ(dr2(combo.Tag), 0) Then
                ToolTip1.SetToolTip(CType(combo, Control), combo.Text)
                combo.ForeColor = Color.Chocolate
            End If
            ' This restores the selection to dr's value after the tooltip text has been taken.
            combo.SelectedIndex = NZ(dr(combo.Tag), 0)

        ElseIf TypeOf (cntl1) Is TextBox Then
            ' A leading "#" marks a numeric field. The column name is the tag without the "#".
            If Microsoft.VisualBasic.Left(cntl1.Tag, 1) = "#" Then
                ' The two coordinate fields are rounded to 6 places and skip the zero-blanking
                ' applied to other numbers.
                If cntl1.Tag.ToString.ToUpper = "#LATY_NUM" Or
                                        cntl1.Tag.ToString.ToUpper = "#LONX_NUM" Then
                    ' Right(tag, Len - 1) drops the "#", so "#LATY_NUM" reads the LATY_NUM column.
                    cntl1.Text = DORVANEXRound(NZ(dr(Microsoft.VisualBasic.Right(cntl1.Tag, Microsoft.VisualBasic.Len(cntl1.Tag) - 1)), 0), 6)
                Else
                    Dim nn1 As Double = Double.Parse(NZ(dr(Microsoft.VisualBasic.Right(cntl1.Tag, Microsoft.VisualBasic.Len(cntl1.Tag) - 1)), 0))
                    If nn1 = 0 Then
                        cntl1.Text = " "
                    Else

                        ' Other numbers get thousands separators and no decimals. For example,
                        ' 1234567 becomes "1,234,567" under en-US, and zero shows as a blank.
                        cntl1.Text = nn1.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                    End If


                End If

                ' The tooltip shows the raw dr2 value, not the thousands-separated form written to
                ' the box.
                If NZ(dr(Microsoft.VisualBasic.Right(cntl1.Tag, Microsoft.VisualBasic.Len(cntl1.Tag) - 1)), 0) <> NZ(dr2(Microsoft.VisualBasic.Right(cntl1.Tag, Microsoft.VisualBasic.Len(cntl1.Tag) - 1)), 0) Then
                    ToolTip1.SetToolTip(CType(cntl1, Control), NZ(dr2(Microsoft.VisualBasic.Right(cntl1.Tag, Microsoft.VisualBasic.Len(cntl1.Tag) - 1)), ""))
                    cntl1.ForeColor = Color.Chocolate
                End If
            Else
                ' Text boxes with an empty tag are left untouched.
                If cntl1.Tag <> "" Then
                    cntl1.Text = NZ(dr(cntl1.Tag), "")
                    If NZ(dr(cntl1.Tag), 0) <> NZ(dr2(cntl1.Tag), 0) Then
                        ToolTip1.SetToolTip(CType(cntl1, Control), NZ(dr2(cntl1.Tag), ""))
                        cntl1.ForeColor = Color.Chocolate
                    End If

                End If
            End If

        ElseIf TypeOf (cntl1) Is GroupBox Then
            ' Only direct children of the GroupBox are visited. A radio button nested inside
            ' another container is not filled.
            For Each c As Object In cntl1.Controls
                If TypeOf (c) Is RadioButtonDORVANEX Then
                    radioDORVANEX = c

                    With radioDORVANEX
                        ' Radio buttons with an empty BCGfield are skipped entirely.
                        If .BCGfield.Length > 0 Then
                            ' A radio button is checked when the field equals its Tag.
                            If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                radioDORVANEX.Checked = True
                            End If
                            If NZ(dr(radioDORVANEX.BCGfield), 0) <> NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                                ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2(radioDORVANEX.BCGfield), "0"))
                                radioDORVANEX.ForeColor = Color.Chocolate
                            End If
                        End If

                    End With
                End If
            Next

        ElseIf TypeOf (cntl1) Is CheckBox Then
            myCheckbox = cntl1
            ' Only the value 1 checks the box. Any other value, such as 2 or -1, leaves it
            ' unchecked.
            If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                myCheckbox.CheckState = CheckState.Checked
            Else
                myCheckbox.CheckState = CheckState.Unchecked
            End If
            If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                ' cntl1 and myCheckbox are the same control here, so the tooltip uses the same
                ' column as the comparison.
                ToolTip1.SetToolTip(myCheckbox, NZ(dr2(cntl1.Tag), ""))
                myCheckbox.ForeColor = Color.Chocolate
            End If
        End If

    End Sub


End Class
