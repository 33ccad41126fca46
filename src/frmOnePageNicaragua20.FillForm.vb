' Loads one record into the form's controls and marks each field whose value differs in a second
' record. Fill_Form walks Panel1's controls, then Panel3's, and uses each control's Tag (or a
' radio button's BCGfield) as the column name to read from dr and compare with dr2. ComboDORVANEX
' boxes are first refilled from tabComboDORVANEX lookup rows. Each handled control shows dr's
' value, and a mismatch turns it Chocolate with a tooltip holding dr2's value.
Imports System.Runtime.InteropServices.Marshal
Imports System.Windows.Forms
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Imports ZALLALIA.frmOnePageNicaragua20

Partial Public Class frmOnePageNicaragua20
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Scratch references reused by Fill_Form for the control being processed; after the loop they
    ''' hold only the last one seen.
    ''' </summary>
    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim radioDORVANEX As RadioButtonDORVANEX
    Dim myCheckbox As CheckBox

#Region "Methods"
    Private Sub Fill_Form()
        Try
            ' Of any nested containers, only GroupBox children are visited below.
            For Each ctrl In Panel1.Controls.Cast(Of Control).Concat(Panel3.Controls.Cast(Of Control)) ' the prices sit in Panel3

                If TypeOf (ctrl) Is ComboDORVANEX Then
                    comboBCGa = CType(ctrl, ComboDORVANEX)
                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        comboBCGa.DataSource.Clear()
                    End If

                    With tabComboDORVANEX.DefaultView.Table.DefaultView
                        ' Only lookup rows whose LK_GRP_NAME matches the combo's LookUp fill the
                        ' list; with no match the combo stays empty and nothing is selected.
                        .RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"
                        If .Count > 0 Then
                            FillComboBox(comboBCGa, .ToTable, False, "")
                            If comboBCGa.Tag <> "" Then
                                comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                            End If
                        End If
                    End With


                    'RESALTAR CAMBIOS DE VARIABLES A COMPLETAR--------------------------------------------------------
                    If NZ(dr(comboBCGa.Tag), 0) <> NZ(dr2(comboBCGa.Tag), 0) Then
                        If IsDBNull(dr2(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            ' dr2's value is selected briefly so the combo's Text yields its
                            ' display label for the tooltip; dr's value is then selected again.
                            comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If
                        comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, dr(comboBCGa.Tag))
                        comboBCGa.ForeColor = Color.Chocolate
                    End If

                ElseIf TypeOf (ctrl) Is ComboBox Then
                    combo = CType(ctrl, ComboBox)
                    ' The index from dr2 is set first so Text gives its item for the tooltip, then
                    ' the index from dr is set last and stays.
                    combo.SelectedIndex = NZ(dr2(combo.Tag), 0)
                    If NZ(dr(combo.Tag), 0) <> NZ(dr2(combo.Tag), 0) Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Chocolate
                    End If
                    combo.SelectedIndex = NZ(dr(combo.Tag), 0)


                ElseIf TypeOf (ctrl) Is TextBox Then
                    ' A leading # marks a numeric column and the rest of the Tag is the column
                    ' name, e.g. Tag "#LATY_NUM" reads column LATY_NUM.
                    If Strings.Left(ctrl.Tag, 1) = "#" Then
                        If ctrl.Tag.ToString.ToUpper = "#LATY_NUM" Or ctrl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ' Coordinates are shown as stored, without grouping or rounding.
                            ctrl.Text = NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0)
                        Else
                            Dim myDouble As Double
                            ' Other numbers use N0 in the current culture, e.g. 1234.6 shows as
                            ' 1,235 under en-US, and zero shows as a single space so the box looks
                            ' blank.
                            myDouble = Double.Parse(NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0))
                            If myDouble = 0 Then
                                ctrl.Text = " "
                            Else
                                ctrl.text = myDouble.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            End If

                        End If

                        'VERIFAR CAMBIOS DE VARIABLES A COMPLETAR
                        If NZ(dr(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(ctrl, NZ(dr2(Strings.Right(ctrl.Tag, Len(ctrl.Tag) - 1)), ""))
                            ctrl.ForeColor = Color.Chocolate
                        End If

                    Else
                        ' Tags without # are used directly as column names; the comparison below
                        ' is on string forms.
                        ctrl.Text = NZ(dr(ctrl.Tag), "")
                        'VERIFAR CAMBIOS DE VARIABLES A COMPLETAR
                        If CStr(NZ(dr(ctrl.Tag), 0)) <> CStr(NZ(dr2(ctrl.Tag), 0)) Then
                            ToolTip1.SetToolTip(ctrl, NZ(dr2(ctrl.Tag), ""))
                            ctrl.ForeColor = Color.Chocolate
                        End If

                    End If

                ElseIf TypeOf (ctrl) Is System.Windows.Forms.GroupBox Then
                    For Each rad In ctrl.Controls
                        If TypeOf (rad) Is RadioButtonDORVANEX Then
                            radioDORVANEX = CType(rad, RadioButtonDORVANEX)
                            radioDORVANEX = CType(rad, RadioButtonDORVANEX)
                            ' Radios with an empty BCGfield are skipped; otherwise a radio is
                            ' checked when its column's value equals its Tag.
                            If radioDORVANEX.BCGfield.Length > 0 Then
                                If NZ(dr(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then radioDORVANEX.Checked = True
                                If NZ(dr(radioDORVANEX.BCGfield), 0) <> NZ(dr2(radioDORVANEX.BCGfield), 0) Then
                                    ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2(radioDORVANEX.BCGfield), "0"))
                                    radioDORVANEX.ForeColor = Color.Chocolate

                                End If

                            End If

                        End If
                    Next

                ElseIf TypeOf (ctrl) Is CheckBox Then
                    myCheckbox = CType(ctrl, CheckBox)

                    ' Only the value 1 checks the box; anything else unchecks it.
                    If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If

                    If NZ(dr(myCheckbox.Tag), 0) <> NZ(dr2(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2(ctrl.Tag), ""))
                        myCheckbox.ForeColor = Color.Chocolate
                    End If

                End If
            Next
            ' The title is set only when every control was filled without an exception.
            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")
        Catch ex As Exception
            ' A failure stops the loop, leaves later controls unfilled and is shown in a message
            ' box.
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region


End Class
