' Loads every control on the form's tab pages from the data row dr, using the Tag to name the
' column and the control type plus a prefix character in the Tag to decide how the value is read
' and shown. Fill_Form walks each tab page, going one level down into group boxes, and passes each
' control to getData. On the first pass getData also hooks text and numeric fields to an on-screen
' keyboard dialog, and cargoUnavez, set after the pass, keeps later passes from adding those
' handlers again. The two click handlers copy the dialog's result back into the clicked control.
Imports ZALLALIA.Utilities
Imports MySql.Data.MySqlClient
Partial Public Class frmLA_GAS_SURVEY
    Inherits System.Windows.Forms.Form

    Private Sub Fill_Form()
        Dim cntPages As Integer
        Dim cntl As Object

        For cntPages = 0 To TabControl1.TabPages.Count - 1 ' cantidad de pestañas

            For Each cntl In TabControl1.TabPages(cntPages).Controls 'cada pestaña agarra sus controles.
                ' Only one level of nesting is reached, so a group box inside another group box
                ' has its controls skipped.
                If TypeName(cntl) = "GroupBox" Then
                    For Each cntl2 In cntl.Controls
                        getData(CType(cntl2, Control))
                    Next
                Else
                    getData(CType(cntl, Control))

                End If
            Next

        Next
        ' Set only after every control is filled, so handlers attach during the first call alone;
        ' without it each later call would add another handler and one click would open the dialog
        ' several times.
        cargoUnavez = True
        Text = "Atributos OUTL: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

    End Sub

    Public Sub getData(ByVal cntl As Control)
        Try
            If TypeOf cntl Is ComboDORVANEX Then
                combo = CType(cntl, ComboDORVANEX)

                If combo.DataSource Is Nothing Then
                Else
                    combo.DataSource.Clear()
                End If

                With tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' Picks the rows of tabComboDORVANEX whose group name equals the combo's
                    ' LookUp. If there are no rows, the combo is left empty and no value is
                    ' selected.
                    .RowFilter = "[LK_GRP_NAME] = '" + combo.LookUp + "'"
                    If .Count > 0 Then
                        FillComboBox(combo, .ToTable, False, "")
                        ' The Tag names the column to select; a null column selects value 0.
                        If combo.Tag <> "" Then combo.SelectedValue = IIf(IsDBNull(dr.Item(combo.Tag)), 0, dr.Item(combo.Tag))
                    End If
                End With


            ElseIf TypeOf cntl Is ComboBox Then

                ' With a '#' prefix the items come from DLookup_Array for the name after '#', and
                ' the stored number is used as a list index, with null giving index 0.
                If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)))
                    comboBox_.SelectedIndex = NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                ElseIf Microsoft.VisualBasic.Left(cntl.Tag, 1) = "%" Then
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Text = (NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), ""))
                Else
                    comboBox_ = CType(cntl, ComboBox)
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))
                    comboBox_.SelectedIndex = NZ(dr.Item(comboBox_.Tag), 0)
                End If



            ElseIf TypeOf cntl Is NumericUpDown Then
                ' A Tag that is empty or just "#" marks an unbound control, which is left
                ' untouched.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                        ' Null becomes 0, and the value is shown with group separators and no
                        ' decimals, so 12345.6 shows as "12,346" under an en-US culture; such
                        ' fields get the numeric keypad.
                        Dim dNumero As Double = Double.Parse(NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                        cntl.Text = dNumero.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)

                        If Not cargoUnavez Then AddHandler cntl.MouseClick, AddressOf txtTecladoNumericoMouseClick


                    Else

                        cntl.Text = NZ(dr.Item(cntl.Tag), "")
                        If Not cargoUnavez Then AddHandler cntl.MouseClick, AddressOf txtTecladoMouseClick

                    End If


                End If

            ElseIf TypeOf cntl Is TextBox Then

                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                        ' The two columns named here keep their raw value without N0 rounding and
                        ' open the text keyboard instead of the numeric keypad.
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = (NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            If Not cargoUnavez Then AddHandler cntl.MouseClick, AddressOf txtTecladoMouseClick
                        Else
                            Dim dNumero As Double = Double.Parse(NZ(dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                            cntl.Text = dNumero.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)

                            If Not cargoUnavez Then AddHandler cntl.MouseClick, AddressOf txtTecladoNumericoMouseClick
                        End If


                    Else
                        cntl.Text = (NZ(dr.Item(cntl.Tag), ""))
                        If Not cargoUnavez Then AddHandler cntl.MouseClick, AddressOf txtTecladoMouseClick
                    End If
                End If

            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = CType(cntl, CheckBox)
                ' Checked only when the column equals 1; null or any other value unchecks the box.
                If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then myCheckbox.CheckState = CheckState.Checked Else myCheckbox.CheckState = CheckState.Unchecked

            ElseIf TypeOf cntl Is RadioButtonDORVANEX Then
                myRadioButtonbcg = CType(cntl, RadioButtonDORVANEX)
                ' Here the column comes from BCGfield and the Tag holds the value that selects
                ' this button, so several buttons can share one column; a null column compares as
                ' 0.
                If myRadioButtonbcg.Tag <> "" Then
                    'Si estoy buscando en el Campo original RO_TC_Boolean, me va a dar 0 o 1
                    If NZ(dr.Item(myRadioButtonbcg.BCGfield), 0) = myRadioButtonbcg.Tag Then
                        myRadioButtonbcg.Checked = True
                    Else
                        myRadioButtonbcg.Checked = False
                    End If
                End If

            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    ' A Tag starting with '*' leaves the button as it is; Exit Sub ends getData
                    ' for this control only.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub
                    If NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then myRadioButton.Checked = True Else myRadioButton.Checked = False
                End If
            End If
        Catch ex As Exception
            ' A missing column or an unparsable number shows its message with the Tag appended,
            ' and Fill_Form goes on with the next control.
            MsgBox(ex.Message & cntl.Tag)
        End Try


    End Sub


    ''' <summary>
    ''' The keyboard starts with the control's current text, so the user edits it; the text is
    ''' written back only on OK, and Dispose is needed because a form shown with ShowDialog is not
    ''' disposed when it closes.
    ''' </summary>
    Private Sub txtTecladoMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim myText As Control = CType(sender, Control)
        Dim myForm As New frmTeclado
        myForm.txtCodigo.Text = myText.Text()
        If myForm.ShowDialog() = DialogResult.OK Then
            myText.Text = myForm._Observaciones()
        End If
        myForm.Dispose()
        myText.Focus()
    End Sub

    Private Sub txtTecladoNumericoMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim myText As Control = CType(sender, Control)
        Dim myForm As New frmTecladoNumerico1
        ' The numeric keypad starts empty, so on OK the old value is replaced rather than edited.
        myForm.txtCodigo.Text = ""
        If myForm.ShowDialog() = DialogResult.OK Then
            myText.Text = myForm._Observaciones()
        End If
        myForm.Dispose()
        myText.Focus()
    End Sub

End Class
