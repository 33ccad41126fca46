' Fills every bound control on Panel1 from the record dr and flags where a second record, dr2,
' holds a different value for the same column. Each control's Tag names its column; the custom
' radio buttons use BCGfield instead. The shown value comes from dr, and any mismatch gives the
' control a tooltip with dr2's value and a Chocolate fore colour. Lookup lists come from
' tabComboDORVANEX and DLookup_Array, and both dr and dr2 must be set before Fill_Form runs.
Partial Public Class frmOnePAGERprintDortavex
    Inherits System.Windows.Forms.Form

    Private Sub Fill_Form()
        Dim ctl As Object
        Dim txtField As String
        Dim view1 As DataView
        Try
            For Each ctl In Me.Panel1.Controls
                If TypeOf ctl Is ComboDORVANEX Then
                    comboBCGa = ctl
                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        ' Empties the previously bound rows so that repeated fills do not pile up
                        ' old entries.
                        comboBCGa.DataSource.Clear()
                    End If
                    view1 = tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' Keeps only the lookup rows of this combo's group: a LookUp of X gives the
                    ' filter [LK_GRP_NAME] = 'X'.
                    view1.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"
                    If view1.Count > 0 Then
                        Utilities.FillComboBox(comboBCGa, view1.ToTable, False, "")
                        If comboBCGa.Tag <> "" Then
                            ' A null column selects value 0.
                            comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                        End If
                    End If


                    ' NZ maps null to 0 on both sides, so null against 0 counts as equal and is
                    ' not flagged.
                    If NZ(dr(comboBCGa.Tag), 0) <> NZ(dr2(comboBCGa.Tag), 0) Then

                        If IsDBNull(dr2(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")

                        Else
                            comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If

                        comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                        comboBCGa.ForeColor = Color.Chocolate

                    End If
                ElseIf TypeOf ctl Is ComboBox Then

                    combo = ctl
                    combo.Items.Clear()
                    ' The item list is rebuilt from DLookup_Array using the Tag.
                    combo.Items.AddRange(DLookup_Array(combo.Tag))

                    combo.SelectedIndex = NZ(dr2(combo.Tag), 0)


                    If NZ(dr(combo.Tag), 0) <> NZ(dr2(combo.Tag), 0) Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Chocolate
                    End If
                    combo.SelectedIndex = NZ(dr(combo.Tag), 0)
                ElseIf TypeOf ctl Is TextBox Then
                    ' A leading "#" means the column name is the rest of the Tag, so "#LATY_NUM"
                    ' reads column LATY_NUM.
                    If Strings.Left(ctl.Tag, 1) = "#" Then
                        If ctl.Tag.ToString.ToUpper = "#LATY_NUM" Or ctl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ' These two columns show 0 when null instead of a blank.
                            ctl.Text = NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0)
                        Else
                            txtField = CType(ctl.Tag, String)
                            ctl.Text = NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), "")

                            ' Other "#" fields show a blank for both null and 0.
                            If ctl.Text = "0" Then ctl.Text = ""

                        End If
                        If NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(ctl, NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                            ctl.ForeColor = Color.Chocolate
                        End If
                    Else
                        ctl.Text = NZ(dr(ctl.Tag), "")
                        ' Compares the values as strings, so values of different types with the
                        ' same text count as equal.
                        If CStr(NZ(dr(ctl.Tag), 0)) <> CStr(NZ(dr2(ctl.Tag), 0)) Then
                            ToolTip1.SetToolTip(ctl, NZ(dr2(ctl.Tag), ""))
                            ctl.ForeColor = Color.Chocolate
                        End If
                    End If

                ElseIf TypeOf ctl Is GroupBox Then
                    ' Only the group box's direct children are examined.
                    For Each c As Object In ctl.Controls
                        If TypeOf c Is RadioButtonDORVANEX Then
                            radioDORVANEX = c
                            If radioDORVANEX.BCGfield.Length > 0 Then
                                ' A button is checked when the column equals its Tag; this code
                                ' never unchecks any button.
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
                    ' CheckBox6 ("Bidão") carries no Tag: it is bound to no column.
                ElseIf TypeOf ctl Is CheckBox AndAlso ctl.Tag <> "" Then
                    myCheckbox = ctl
                    ' Only the value 1 checks the box; null and any other value uncheck it.
                    If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If
                    If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2(ctl.Tag), ""))
                        myCheckbox.ForeColor = Color.Chocolate
                    End If

                End If

            Next

            ' Titles the form with dr's outlet id and name.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            ' Any exception ends the loop, so controls after the failing one stay unfilled and the
            ' title is not set.
            MsgBox(ex.Message)
        End Try
    End Sub


End Class
