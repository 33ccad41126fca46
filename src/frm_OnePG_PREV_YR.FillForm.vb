' Fills the controls in Panel1 from dr, using each control's Tag as the column name. Every control
' whose value differs from the same column in dr2 turns blue, and its tooltip shows the dr2 value.
' Fill_Form shows a message and stops if either dr or dr2 is Nothing, so both must be set before
' it runs. Lookup combos are rebound from tabComboDORVANEX before a value is selected, and text
' boxes whose Tag begins with "#" are treated as numeric. The form title is then built from the
' OUTL_ID and Outl_Name columns.
Imports Syncfusion.WinForms.ListView
Imports ZALLALIA.DataStructures
Imports _ComboBox = System.Windows.Forms.ComboBox
Imports System.Runtime
Imports System.Windows.Forms.Design
Imports System.Globalization


Partial Public Class frm_OnePG_PREV_YR
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub Fill_Form()
        Dim ctl As Control
        Dim dv As DataView

        If dr Is Nothing Then
            MsgBox("Does not exist")
            Exit Sub
        ElseIf dr2 Is Nothing Then
            MsgBox("Does not exist")
            Exit Sub
        Else
            ' Each control's Tag names the column read from dr and dr2; controls of any other type
            ' are left as they are.
            For Each ctl In Panel1.Controls
                ' Tested before the ComboBox branch, so a ComboDORVANEX is handled only here.
                If TypeOf (ctl) Is ComboDORVANEX Then
                    comboBCGa = ctl
                    ' A lookup combo with an empty Tag is skipped entirely, so it keeps its
                    ' previous items, selection and colour.
                    If comboBCGa.Tag <> "" Then
                        If comboBCGa.DataSource Is Nothing Then
                        Else
                            comboBCGa.DataSource.Clear()
                        End If
                        dv = tabComboDORVANEX.DefaultView.Table.DefaultView
                        ' Restricts the lookup table to rows whose LK_GRP_NAME equals this combo's
                        ' LookUp value; when no row matches, the combo is not refilled but a
                        ' selection is still attempted.
                        dv.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"
                        If dv.Count > 0 Then
                            Call Utilities.FillComboBox(comboBCGa, dv.ToTable, False, "")

                            If comboBCGa.Tag <> "" Then
                                comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                            End If
                        End If
                        comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))

                        comboBCGa.ForeColor = Color.Black
                        ' On a difference, the dr2 value is selected only briefly so that the
                        ' combo's Text gives its display text for the tooltip; the selection then
                        ' goes back to the dr value.
                        If NZ(dr(comboBCGa.Tag), 0) <> NZ(dr2(comboBCGa.Tag), 0) Then
                            If IsDBNull(dr2(comboBCGa.Tag)) Then
                                ToolTip1.SetToolTip(comboBCGa, "NULL")
                            Else
                                comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                                ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                            End If
                            comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                            comboBCGa.ForeColor = Color.Blue
                        End If
                    End If

                ElseIf TypeOf (ctl) Is ComboBox Then
                    combo = ctl
                    ' Plain combos are not bound, so values are shown and compared as text.
                    combo.Text = NZ(dr(combo.Tag), "")
                    combo.ForeColor = Color.Black
                    If NZ(dr(combo.Tag), "") <> NZ(dr2(combo.Tag), "") Then
                        ToolTip1.SetToolTip(combo, NZ(dr2(combo.Tag), ""))
                        combo.ForeColor = Color.Blue
                    End If
                ElseIf TypeOf (ctl) Is TextBox Then
                    ctl.ForeColor = Color.Black
                    ' A leading "#" marks a numeric field; the column is the Tag without its first
                    ' character, so "#AREA_NUM" reads column AREA_NUM.
                    If Strings.Left(ctl.Tag, 1) = "#" Then
                        ' These two columns are shown unformatted so their decimals are kept;
                        ' every other numeric column goes through N0, so 1234.6 shows as 1,235 in
                        ' a culture that groups with commas.
                        If ctl.Tag.ToString.ToUpper = "#LATY_NUM" Or ctl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ctl.Text = NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0)
                        Else
                            Dim dbl As Double = Double.Parse(NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                            ctl.Text = dbl.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                        End If
                        If NZ(dr(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) Then
                            ' The tooltip holds the raw dr2 value, without the grouping applied to
                            ' the displayed text.
                            ToolTip1.SetToolTip(ctl, NZ(dr2(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                            ctl.ForeColor = Color.Blue
                        End If
                    Else
                        ctl.Text = NZ(dr(ctl.Tag), "")
                        If NZ(dr(ctl.Tag), "") <> NZ(dr2(ctl.Tag), "") Then
                            ToolTip1.SetToolTip(ctl, NZ(dr2(ctl.Tag), ""))
                            ctl.ForeColor = Color.Blue
                        End If
                    End If
                ElseIf TypeOf (ctl) Is CheckBox Then
                    myCheckbox = ctl
                    myCheckbox.ForeColor = Color.Black
                    ' Only a stored value equal to 1 checks the box; any other value, including
                    ' null, leaves it unchecked.
                    If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If
                    If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2(ctl.Tag), ""))
                        myCheckbox.ForeColor = Color.Blue
                    End If
                End If
            Next

            Me.Refresh()
            Me.Text = "Attributes CVS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        End If
    End Sub

End Class
