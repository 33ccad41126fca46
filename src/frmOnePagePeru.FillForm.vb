' Fills the form's controls from the data row dr and flags each field whose value differs in the
' comparison row dr2. Fill_Form walks the controls in Panel1, reads each value from dr using the
' field name in the control's Tag (or in BCGfield for radio buttons), and then compares that value
' with dr2. When the two differ, the control's tooltip shows dr2's value and its text turns
' Chocolate. dr, dr2 and tabComboDORVANEX must be set before the call.
Partial Public Class frmOnePagePeru
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the direct children of Panel1 are visited, plus RadioButtonDORVANEX controls inside a
    ''' GroupBox. An exception ends the loop, so later controls and the title stay unfilled.
    ''' </summary>
    Private Sub Fill_Form()
        Try
            For Each obj1 In Panel1.Controls

                ' Keep this test before the ComboBox branch. If ComboDORVANEX is also a ComboBox,
                ' it would otherwise take the plain path.
                If TypeOf obj1 Is ComboDORVANEX Then
                    comboBCGa = obj1

                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        comboBCGa.DataSource.Clear()
                    End If


                    With tabComboDORVANEX.DefaultView.Table.DefaultView
                        ' This limits the lookup rows to one group. For example, a LookUp of "X"
                        ' gives the filter [LK_GRP_NAME] = 'X'.
                        .RowFilter = "[LK_GRP_NAME] = " & "'" & comboBCGa.LookUp & "'"
                        ' When no rows match, the combo is not refilled and no value from dr is
                        ' selected.
                        If .Count > 0 Then
                            Utilities.FillComboBox(comboBCGa, .ToTable(), False, "")
                            If comboBCGa.Tag <> "" Then
                                comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)) = True, 0, dr.Item(comboBCGa.Tag))
                            End If
                        End If
                    End With

                    ' NZ turns a null into 0, so a null in one row and 0 in the other count as
                    ' equal.
                    Dim Old = NZ(dr.Item(comboBCGa.Tag), 0)
                    Dim DORVANEX = NZ(dr2.Item(comboBCGa.Tag), 0)

                    If Old <> DORVANEX Then
                        If IsDBNull(dr2.Item(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            ' dr2's value is selected for a moment so that its display text can go
                            ' into the tooltip. The next step sets dr's value back, so this order
                            ' must stay.
                            comboBCGa.SelectedValue = dr2.Item(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If

                        comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)) = True, 0, dr.Item(comboBCGa.Tag))

                        comboBCGa.ForeColor = Color.Chocolate

                    End If

                ElseIf TypeOf obj1 Is ComboBox Then
                    combo = obj1

                    ' The stored value is used as a list index, not as a SelectedValue. The combo
                    ' shows dr2's entry first so its text is ready for the tooltip.
                    combo.SelectedIndex = NZ(dr2.Item(combo.Tag), 0)
                    Dim Old = NZ(dr.Item(combo.Tag), 0)
                    Dim DORVANEX = NZ(dr2.Item(combo.Tag), 0)
                    If Old <> DORVANEX Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Chocolate
                    End If
                    ' This sets the combo back to dr's index once the comparison is done.
                    combo.SelectedIndex = NZ(dr.Item(combo.Tag), 0)


                ElseIf TypeOf obj1 Is TextBox Then
                    ' A leading "#" marks a numeric field, and the field name is the Tag without
                    ' that first character. For example, "#AREA" reads the field AREA.
                    If Microsoft.VisualBasic.Left(obj1.Tag, 1) = "#" Then

                        ' Coordinate fields are shown as stored, without grouping or rounding.
                        If obj1.TAG.ToString.ToUpper = "#LATY_NUM" Or obj1.TAG.ToString.ToUpper = "#LONX_NUM" Then
                            obj1.Text = NZ(dr.Item(Microsoft.VisualBasic.Right(obj1.TAG, Microsoft.VisualBasic.Len(obj1.TAG) - 1)), 0)
                        Else
                            ' A zero shows as a single space. Any other value is rounded with N0,
                            ' so 1234.6 shows as "1,235" in en-US.
                            Dim dd As Double = Double.Parse(NZ(dr.Item(Microsoft.VisualBasic.Right(obj1.TAG, Microsoft.VisualBasic.Len(obj1.TAG) - 1)), 0))
                            If dd = 0 Then
                                obj1.Text = " "
                            Else
                                obj1.Text = dd.ToString("N0", Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            End If
                        End If

                        If NZ(dr.Item(Microsoft.VisualBasic.Right(obj1.TAG, Microsoft.VisualBasic.Len(obj1.TAG) - 1)), 0) <> NZ(dr2.Item(Microsoft.VisualBasic.Right(obj1.TAG, Microsoft.VisualBasic.Len(obj1.TAG) - 1)), 0) Then
                            ToolTip1.SetToolTip(obj1, NZ(dr2.Item(Microsoft.VisualBasic.Right(obj1.TAG, Microsoft.VisualBasic.Len(obj1.TAG) - 1)), ""))
                            obj1.ForeColor = Color.Chocolate
                        End If
                    Else
                        obj1.Text = NZ(dr.Item(obj1.Tag), "")
                        ' Values are compared as strings, so a null and "0" are treated as equal.
                        If CStr(NZ(dr.Item(obj1.Tag), 0)) <> CStr(NZ(dr2.Item(obj1.Tag), 0)) Then
                            ToolTip1.SetToolTip(obj1, NZ(dr2.Item(obj1.Tag), ""))
                            obj1.ForeColor = Color.Chocolate
                        End If
                    End If

                ElseIf TypeOf obj1 Is GroupBox Then
                    For Each obj In obj1.Controls
                        If TypeOf obj Is RadioButtonDORVANEX Then
                            radioDORVANEX = obj
                            radioDORVANEX = obj
                            ' Radio buttons with an empty BCGfield are skipped. A button is
                            ' checked only when dr's value equals its TAG, and it is never
                            ' unchecked here.
                            If radioDORVANEX.BCGfield.Length > 0 Then
                                If NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.TAG Then radioDORVANEX.Checked = True

                                Dim Old = NZ(dr.Item(radioDORVANEX.BCGfield), 0)
                                Dim DORVANEX = NZ(dr2.Item(radioDORVANEX.BCGfield), 0)
                                If Old <> DORVANEX Then
                                    ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2.Item(radioDORVANEX.BCGfield), "0"))
                                    radioDORVANEX.ForeColor = Color.Chocolate
                                End If
                            End If
                        End If
                    Next

                ElseIf TypeOf obj1 Is CheckBox Then
                    myCheckbox = obj1
                    ' Only the value 1 checks the box, while null or any other value unchecks it.
                    If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If
                    If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(obj1.Tag), ""))
                        myCheckbox.ForeColor = Color.Chocolate
                    End If
                End If
            Next

            ' The title bar shows the outlet ID and name taken from dr.
            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
