' Loads every control on Panel1 from the data row dr and marks each field whose value differs from
' the same field in dr2 by coloring it chocolate and showing dr2's value in a tooltip. Each
' control finds its column through its Tag, and the custom radio buttons use BCGfield instead. The
' rows dr and dr2, the combo lookup table and the shared control variables must be set before
' Fill_Form runs. After the loop, the window title is built from dr.
Imports System.Data
Imports MySql.Data.MySqlClient

Partial Public Class frm_1_PageSurv_PrintLat
    Inherits System.Windows.Forms.Form

    Private Sub Fill_Form()
        Try

            For Each CNTL As Object In Panel1.Controls
                ' Debug_CNTL keeps the control being processed so the Catch message can name the
                ' control that failed.
                Debug_CNTL = CNTL
                If TypeOf (CNTL) Is ComboDORVANEX Then
                    comboBCGa = CNTL

                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        ' Empties the old list before the combo is filled again, so entries from
                        ' an earlier call do not build up.
                        comboBCGa.DataSource.Clear()
                    End If

                    Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' Keeps only the lookup rows whose group name equals this combo's LookUp
                    ' value.
                    dv.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"

                    If dv.Count > 0 Then
                        FillComboBox(comboBCGa, dv.ToTable, False, "")
                        If comboBCGa.Tag <> "" Then
                            ' A null in dr becomes 0, so no matching item is selected.
                            comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag))
                        End If
                    End If

                    If NZ(dr.Item(comboBCGa.Tag), 0) <> NZ(dr2.Item(comboBCGa.Tag), 0) Then
                        If IsDBNull(dr2.Item(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            comboBCGa.SelectedValue = dr2.Item(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If

                        If Not IsDBNull(dr2.Item(comboBCGa.Tag)) Then ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)), 0, dr.Item(comboBCGa.Tag))
                        comboBCGa.ForeColor = Color.Chocolate
                    End If
                ElseIf TypeOf (CNTL) Is ComboBox Then
                    combo = CNTL
                    combo.Items.Clear()

                    ' The Tag is both the lookup key for the item list and the column name.
                    combo.Items.AddRange(DLookup_Array(CStr(combo.Tag)))

                    combo.SelectedIndex = Class1.NZ(dr2.Item(combo.Tag), 0)
                    If NZ(dr.Item(combo.Tag), 0) <> NZ(dr2.Item(combo.Tag), 0) Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Chocolate
                    End If
                    combo.SelectedIndex = NZ(dr.Item(combo.Tag), 0)

                ElseIf TypeOf (CNTL) Is TextBox Then
                    ' A leading "#" is dropped to get the column, so "#LATY_NUM" reads column
                    ' LATY_NUM.
                    If Microsoft.VisualBasic.Left(CNTL.Tag, 1) = "#" Then
                        ' Latitude and longitude show 0 when null, while other fields show an
                        ' empty box, and a "0" there is blanked as well.
                        If CNTL.Tag.ToString.ToUpper = "#LATY_NUM" Or CNTL.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            CNTL.Text = NZ(dr.Item(Microsoft.VisualBasic.Right(CNTL.Tag, Len(CNTL.Tag) - 1)), 0)
                        Else
                            Dim texto As String = CNTL.Tag
                            CNTL.Text = NZ(dr.Item(Microsoft.VisualBasic.Right(CNTL.Tag, Len(CNTL.Tag) - 1)), "")
                            If CNTL.Text = "0" Then CNTL.Text = ""
                        End If

                        If NZ(dr.Item(Microsoft.VisualBasic.Right(CNTL.Tag, Len(CNTL.Tag) - 1)), 0) <> NZ(dr2.Item(Microsoft.VisualBasic.Right(CNTL.Tag, Len(CNTL.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(CNTL, NZ(dr2.Item(Microsoft.VisualBasic.Right(CNTL.Tag, Len(CNTL.Tag) - 1)), 0))
                            CNTL.ForeColor = Color.Chocolate
                        End If

                    Else
                        ' Text boxes with an empty Tag are not bound and are skipped.
                        If CNTL.Tag <> "" Then
                            CNTL.Text = NZ(dr.Item(CNTL.Tag), "")
                            If NZ(dr.Item(CNTL.Tag), 0) <> NZ(dr2.Item(CNTL.Tag), 0) Then
                                ToolTip1.SetToolTip(CNTL, NZ(dr2.Item(CNTL.Tag), ""))
                                CNTL.ForeColor = Color.Chocolate


                            End If
                        End If

                    End If
                ElseIf TypeOf (CNTL) Is GroupBox Then
                    For Each RBCNTL As Object In CNTL.Controls
                        If TypeOf (RBCNTL) Is RadioButtonDORVANEX Then
                            radioDORVANEX = RBCNTL
                            If radioDORVANEX.BCGfield.Length > 0 Then
                                ' The button is checked only when the column value equals its Tag,
                                ' and nothing here unchecks it.
                                If NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                    radioDORVANEX.Checked = True
                                End If
                                If NZ(dr.Item(radioDORVANEX.BCGfield), 0) <> NZ(dr2.Item(radioDORVANEX.BCGfield), 0) Then
                                    ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2.Item(radioDORVANEX.BCGfield), "0"))
                                    radioDORVANEX.ForeColor = Color.Chocolate
                                End If
                            End If

                        End If
                    Next

                ElseIf TypeOf (CNTL) Is System.Windows.Forms.CheckBox Then
                    myCheckbox = CNTL
                    ' Only a value of 1 checks the box, and null or any other value leaves it
                    ' unchecked.
                    If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If
                    If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(CNTL.Tag), ""))
                        myCheckbox.ForeColor = Color.Chocolate
                    End If
                End If

            Next
            ' The window caption shows the outlet id and name taken from dr.
            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")

        Catch ex As Exception
            ' The message adds the name of the last control reached, to help find which field
            ' raised the error.
            MsgBox(ex.Message & "/" & Debug_CNTL.Name)
        End Try
    End Sub

End Class
