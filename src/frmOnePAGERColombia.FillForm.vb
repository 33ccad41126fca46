Option Explicit On
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports ZALLALIA.Utilities
Imports System.Drawing.Drawing2D
Imports ZALLALIA.Class1
Imports ZALLALIA.HTML_GMap.Grillas_Mapas
Imports System.Drawing
Imports Syncfusion.XlsIO
Imports Syncfusion.XlsIO.Implementation.PivotAnalysis
Imports Syncfusion.XlsIO.Implementation
Imports System.Net.Mail
Imports System.Windows.Forms.DataVisualization
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary
Partial Public Class frmOnePAGERColombia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Panel1's controls from dr and marks in brown each field where dr2 differs. dr, dr2 and
    ''' tabComboDORVANEX must be set first.
    ''' </summary>
    Private Sub Fill_Form()
        ' All controls are filled inside one Try, so the first exception stops the loop, skips the
        ' title update and leaves every control not yet reached with its earlier value.
        Try

            ' Only direct children of Panel1 are visited, and only the first matching branch runs
            ' for each control. Inside a group box, only RadioButtonDORVANEX controls are handled.
            For Each obj In Panel1.Controls
                If TypeOf obj Is ComboDORVANEX Then
                    comboBCGa = obj
                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        ' The combo's earlier rows are cleared before it is refilled, so a second
                        ' fill does not add to the old list.
                        comboBCGa.DataSource.Clear()
                    End If
                    ' This is the table's own default view, so the filter set below stays on
                    ' tabComboDORVANEX after this method, and each combo replaces the previous
                    ' combo's filter.
                    Dim DV As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                    DV.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"
                    ' If the LookUp group has no rows, the combo is not refilled and gets no value
                    ' from dr. The comparison below still runs.
                    If DV.Count > 0 Then
                        FillComboBox(comboBCGa, DV.ToTable, False, "")
                        If comboBCGa.Tag <> "" Then
                            comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)) = True, 0, dr.Item(comboBCGa.Tag))
                        End If
                    End If
                    ' NZ maps null to 0, so a null in one record and 0 in the other is not flagged
                    ' as a difference.
                    If NZ(dr.Item(comboBCGa.Tag), 0) <> NZ(dr2.Item(comboBCGa.Tag), 0) Then
                        ' When dr has a value and dr2 is null, the tooltip shows the literal text
                        ' "NULL".
                        If IsDBNull(dr2.Item(comboBCGa.Tag)) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            ' dr2's code is selected only to read its display text for the
                            ' tooltip. The next branch then restores dr's code. For example, with
                            ' dr 3 and dr2 5, the tooltip shows the text for 5 and the combo shows
                            ' 3.
                            comboBCGa.SelectedValue = dr2.Item(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If
                        comboBCGa.SelectedValue = IIf(IsDBNull(dr.Item(comboBCGa.Tag)) = True, 0, dr.Item(comboBCGa.Tag))
                        comboBCGa.ForeColor = Color.Chocolate
                    End If
                ElseIf TypeOf obj Is ComboBox Then
                    ' The stored value is used as an item index. Items are not loaded here, so the
                    ' combo must already hold its list, and an index outside it ends the whole
                    ' fill.
                    combo = obj

                    ' dr2's index is selected first so that combo.Text gives the tooltip text, and
                    ' then dr's index is put back.
                    combo.SelectedIndex = NZ(dr2.Item(combo.Tag), 0)
                    If NZ(dr.Item(combo.Tag), 0) <> NZ(dr2.Item(combo.Tag), 0) Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Chocolate
                    End If
                    combo.SelectedIndex = NZ(dr.Item(combo.Tag), 0)
                ElseIf TypeOf obj Is TextBox Then
                    ' A Tag starting with "#" marks a numeric field, and the rest is the column
                    ' name, e.g. "#LATY_NUM" reads column LATY_NUM.
                    If Strings.Left(obj.Tag, 1) = "#" Then
                        ' Coordinates are shown unformatted so their decimals are kept.
                        If obj.Tag.ToString.ToUpper = "#LATY_NUM" Or obj.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ' A null coordinate shows as 0. Unlike other numbers, it does not
                            ' become a blank.
                            obj.Text = NZ(dr.Item(Strings.Right(obj.Tag, Len(obj.Tag) - 1)), 0)
                        Else
                            Dim temp As Double
                            ' The value is parsed with the current culture before it is formatted.
                            temp = Double.Parse(NZ(dr.Item(Strings.Right(obj.Tag, Len(obj.Tag) - 1)), 0))
                            ' Zero and null both show as a blank space.
                            If temp = 0 Then
                                obj.Text = " "
                            Else
                                ' N0 rounds to a whole number with group separators, e.g. 12345.6
                                ' shows as "12,346" in en-US.
                                obj.Text = temp.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            End If
                        End If

                        ' Raw column values are compared, not the formatted text. The tooltip
                        ' shows dr2's raw value, or an empty string when it is null.
                        If NZ(dr.Item(Strings.Right(obj.Tag, Len(obj.Tag) - 1)), 0) <> NZ(dr2.Item(Strings.Right(obj.Tag, Len(obj.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(obj, NZ(dr2.Item(Strings.Right(obj.Tag, Len(obj.Tag) - 1)), ""))
                            obj.ForeColor = Color.Chocolate
                        End If
                    Else
                        ' A text field shows dr's value as stored, and null shows as an empty
                        ' string.
                        obj.Text = NZ(dr.Item(obj.Tag), "")
                        If NZ(dr.Item(obj.Tag), 0) <> NZ(dr2.Item(obj.Tag), 0) Then
                            ToolTip1.SetToolTip(obj, NZ(dr2.Item(obj.Tag), ""))
                            obj.ForeColor = Color.Chocolate
                        End If
                    End If
                ElseIf TypeOf obj Is GroupBox Then
                    For Each ob In obj.Controls
                        If TypeOf ob Is RadioButtonDORVANEX Then
                            radioDORVANEX = ob
                            With radioDORVANEX
                                ' A radio with an empty BCGfield is left unchanged.
                                If .BCGfield.Length > 0 Then
                                    ' Radios in a group share one field, and the radio whose Tag
                                    ' equals the stored value is checked.
                                    If NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        ' A matching radio is only checked here, and no radio is
                                        ' unchecked.
                                        radioDORVANEX.Checked = True
                                    End If
                                    If NZ(dr.Item(radioDORVANEX.BCGfield), 0) <> NZ(dr2.Item(radioDORVANEX.BCGfield), 0) Then
                                        ' The tooltip shows dr2's stored code, or "0" when it is
                                        ' null.
                                        ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2.Item(radioDORVANEX.BCGfield), "0"))
                                        radioDORVANEX.ForeColor = Color.Chocolate
                                    End If
                                End If
                            End With
                        End If
                    Next
                ElseIf TypeOf obj Is CheckBox Then
                    myCheckbox = obj
                    With myCheckbox

                        ' Only the value 1 counts as checked. Null and every other value leave the
                        ' box unchecked.
                        If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                            myCheckbox.CheckState = CheckState.Checked
                        Else
                            myCheckbox.CheckState = CheckState.Unchecked
                        End If
                        If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                            ' obj and myCheckbox are the same control, so the tooltip reads the
                            ' same column as the comparison.
                            ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(obj.Tag), ""))
                            myCheckbox.ForeColor = Color.Chocolate
                        End If
                    End With
                End If
            Next
            ' The title is set only after every control has been filled. For example, OUTL_ID 12
            ' and name "A" give "Atributos EDS: 12 / A".
            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
        Catch es As Exception
            MsgBox(es.Message)
        End Try
    End Sub

End Class
