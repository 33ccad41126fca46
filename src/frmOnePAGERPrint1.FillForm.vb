' Loads one record into the controls on Panel1 from the row dr, and flags each control whose value
' differs from the row dr2 by colouring it chocolate and putting the dr2 value in a tooltip. Each
' control's Tag, or BCGfield for the custom radio buttons, names the column it reads. The code
' reads dr, dr2 and tabComboDORVANEX, so they must be set before Fill_Form is called. The shared
' fields comboBCGa, combo, radioDORVANEX and myCheckbox are reused as typed handles for whichever
' control is being processed. Any exception ends the fill and shows its message.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Math
Imports System.Globalization
Imports System.Net.Mail

Partial Public Class frmOnePAGERPrint1
    Inherits System.Windows.Forms.Form


    Private Sub Fill_Form()

        Try
            ' Only direct children of Panel1 are visited, plus one level inside each GroupBox;
            ' controls nested deeper are not filled.
            For Each Ctr In Panel1.Controls

                If TypeOf Ctr Is ComboDORVANEX Then
                    comboBCGa = Ctr
                    If comboBCGa.DataSource Is Nothing Then
                    Else
                        comboBCGa.DataSource.Clear()
                    End If

                    '---------------------
                    'Fill Item Combox 
                    '---------------------
                    Dim filtView As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
                    ' Limits the lookup rows to the group named by the combo's LookUp property, so
                    ' only that group's rows fill the list.
                    filtView.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"

                    ' When no lookup row matches, the list stays empty and nothing is selected
                    ' here, but the dr/dr2 comparison below still runs.
                    If filtView.Count > 0 Then
                        FillComboBox(comboBCGa, filtView.ToTable, False, "")

                        If comboBCGa.Tag <> "" Then

                            Dim is_null As Object = IsDBNull(dr(comboBCGa.Tag))
                            ' A null column selects value 0.
                            comboBCGa.SelectedValue = IIf(is_null, 0, dr(comboBCGa.Tag))

                        End If
                    End If
                    '---------------------
                    'Fill Item Combox then Set Data
                    '---------------------
                    Dim txt As Object = NZ(dr(comboBCGa.Tag), 0)
                    Dim a0 As Object = NZ(dr2(comboBCGa.Tag), 0)
                    ' On a difference, dr2's value is selected first so that its display text can
                    ' become the tooltip. The dr value is then selected again, so the combo shows
                    ' dr while the tooltip shows dr2. A null dr2 gives the tooltip "NULL".
                    If txt <> a0 Then
                        Dim s0 As Object = dr2(comboBCGa.Tag)
                        If IsDBNull(s0) Then
                            ToolTip1.SetToolTip(comboBCGa, "NULL")
                        Else
                            comboBCGa.SelectedValue = dr2(comboBCGa.Tag)
                            ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                        End If

                        If Not IsDBNull(s0) Then ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)

                        '---------------------

                        Dim is_null As Object = IsDBNull(dr(comboBCGa.Tag))
                        comboBCGa.SelectedValue = IIf(is_null, 0, dr(comboBCGa.Tag))
                        comboBCGa.ForeColor = Color.Chocolate

                    End If
                ElseIf TypeOf Ctr Is ComboBox Then
                    combo = Ctr
                    combo.Items.Clear()
                    ' The stored column value is used as an item index, not an item value; for
                    ' example, a stored 2 selects the third item from DLookup_Array.
                    combo.Items.AddRange(DLookup_Array(combo.Tag))

                    Dim id As Object = NZ(dr2(combo.Tag), 0)
                    ' dr2's index is selected first so that combo.Text yields dr2's text for the
                    ' tooltip; the selection on the last line then restores dr's index.
                    combo.SelectedIndex = CInt(id)

                    Dim txt As Object = NZ(dr(combo.Tag), 0)
                    Dim a0 As Object = NZ(dr2(combo.Tag), 0)

                    If txt <> a0 Then
                        ToolTip1.SetToolTip(combo, combo.Text)
                        combo.ForeColor = Color.Chocolate
                    End If

                    combo.SelectedIndex = NZ(dr(combo.Tag), 0)

                ElseIf TypeOf Ctr Is TextBox Then
                    ' A leading "#" marks a numeric column, and the column name is the Tag without
                    ' it; for example, "#AREA" reads column AREA.
                    If Strings.Left(Ctr.Tag, 1) = "#" Then
                        If Ctr.Tag.ToString.ToUpper = "#LATY_NUM" Or Ctr.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            ' These two tags skip the formatting below, so their decimal digits
                            ' stay visible.
                            Ctr.Text = NZ(dr(Strings.Right(Ctr.Tag, Len(Ctr.Tag) - 1)), 0)
                        Else
                            Dim ma As Double
                            ma = Double.Parse(NZ(dr(Strings.Right(Ctr.Tag, Len(Ctr.Tag) - 1)), 0))

                            ' Zero or null shows a single space. Other values are rounded to whole
                            ' numbers with the current culture's group separators; for example,
                            ' 12345.6 shows "12,346" under en-US.
                            If ma = 0 Then

                                Ctr.Text = " "
                            Else
                                Ctr.Text = ma.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                            End If

                        End If


                        '---------------------

                        If NZ(dr(Strings.Right(Ctr.Tag, Len(Ctr.Tag) - 1)), 0) <> NZ(dr2(Strings.Right(Ctr.Tag, Len(Ctr.Tag) - 1)), 0) Then
                            ToolTip1.SetToolTip(Ctr, NZ(dr2(Strings.Right(Ctr.Tag, Len(Ctr.Tag) - 1)), ""))
                            Ctr.ForeColor = Color.Chocolate

                        End If
                    Else
                        Ctr.Text = NZ(dr(Ctr.Tag), "")

                        If NZ(dr(Ctr.Tag), 0) <> NZ(dr2(Ctr.Tag), 0) Then
                            ToolTip1.SetToolTip(Ctr, NZ(dr2(Ctr.Tag), ""))
                            Ctr.ForeColor = Color.Chocolate
                        End If
                    End If
                ElseIf TypeOf Ctr Is GroupBox Then

                    For Each Ctr0 In Ctr.Controls

                        ' Only RadioButtonDORVANEX children are handled. A button is checked when
                        ' its BCGfield column equals its Tag, so each button in a group stands for
                        ' one stored value. Buttons with an empty BCGfield are skipped.
                        If TypeOf Ctr0 Is RadioButtonDORVANEX Then
                            radioDORVANEX = Ctr0

                            radioDORVANEX = Ctr0
                            If radioDORVANEX.BCGfield.Length > 0 Then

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
                ElseIf TypeOf Ctr Is CheckBox Then

                    myCheckbox = Ctr

                    ' The box is checked only when the column equals 1; null counts as 0, and any
                    ' other value leaves it unchecked.
                    If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                        myCheckbox.CheckState = CheckState.Checked
                    Else
                        myCheckbox.CheckState = CheckState.Unchecked
                    End If

                    Dim s As Object = NZ(dr(myCheckbox.Tag), 0)
                    Dim s2 As Object = NZ(dr2(myCheckbox.Tag), 0)
                    If s <> s2 Then
                        ToolTip1.SetToolTip(myCheckbox, NZ(dr2(Ctr.Tag), ""))
                        myCheckbox.ForeColor = Color.Chocolate
                    End If

                End If

            Next

            Me.Text = "Atributos EDS: " & dr("OUTL_ID") & " / " & dr("Outl_Name")

        Catch ex As Exception
            ' Controls filled before the failing one keep their new values, and the caption is not
            ' updated.
            MsgBox(ex.Message)
        End Try

    End Sub


End Class
