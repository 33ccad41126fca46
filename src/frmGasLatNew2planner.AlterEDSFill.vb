' Builds and reads a record of outlet attributes by walking every tab page of TabControl1, and one
' level into each GroupBox, and using each control's Tag as a column name. Create_Alter_EDS turns
' the controls into one INSERT statement for OUTL_TAC. Fill_Form and getData do the reverse,
' loading each control from the shared row dr. Both directions share the same Tag conventions: a
' leading "#" marks a numeric value or list index, a leading "%" marks a combo stored as free
' text, and a leading "*" marks a radio button that is neither saved nor loaded. dr must already
' hold a row before Fill_Form runs.
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing.Drawing2D
Imports MySql.Data.MySqlClient

Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Builds the column list and the value list side by side, so every branch must append to both.
    ''' If one branch appended to only one list, every later column would be paired with the wrong
    ''' value. For example, a TextBox tagged "#PRICE" holding "2.5" and a checked CheckBox tagged
    ''' "ACTIVE" give "(PRICE,ACTIVE,Tac_Type,TACTIC_ID,PMT_POST_PAY) values ( 2.5,1,...,...,1)".
    ''' </summary>
    Private Sub Create_Alter_EDS()
        ' Copies the brand text first so that TextBox90 carries it when the controls are scanned
        ' below.
        TextBox90.Text = cboGASBrand.Text
        Dim cmb As ComboDORVANEX
        Dim cmbox As ComboBox

        Dim Query As String = "insert into OUTL_TAC ("
        Dim Query_Val = " values ("
        Dim z = ""

        For i = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(i).Controls

                If TypeName(cntl) = "GroupBox" Then
                    For Each c As Control In cntl.Controls
                        ' Inside a GroupBox the lookup combo's SelectedValue is written unquoted,
                        ' with 0 when nothing is selected. At the top level of a tab page the same
                        ' value is quoted instead.
                        If TypeOf c Is ComboDORVANEX Then
                            cmb = CType(c, ComboDORVANEX)
                            Query = Query & cmb.Tag & ","
                            Query_Val = Query_Val & Isnothing(cmb.SelectedValue, 0) & ","
                        ElseIf TypeOf c Is ComboBox Then
                            cmbox = CType(c, ComboBox)
                            Query = Query & cmbox.Tag & ","
                            Query_Val = Query_Val + "'" & MySqlHelper.EscapeString(cmbox.Text) & "',"

                        ElseIf TypeOf c Is TextBox Then
                            ' A "#" tag means the column is numeric, so the prefix is stripped
                            ' from the column name and the value is written without quotes.
                            If Strings.Left(c.Tag, 1) = "#" Then
                                Query = Query & Strings.Right(c.Tag, Len(c.Tag) - 1) & ","

                                ' An empty box becomes 0. Otherwise the text is parsed in the
                                ' current culture, and Str writes it back with a period as the
                                ' decimal separator and a leading space for non-negative numbers,
                                ' for example "3,5" in a comma culture becomes " 3.5".
                                Query_Val = Query_Val & If(c.Text.Trim = "", "0", Str(Double.Parse(c.Text))) & ","

                            Else
                                Query = Query & c.Tag & ","

                                Query_Val = Query_Val & "'" & MySqlHelper.EscapeString(c.Text) & "',"

                            End If
                        ElseIf TypeOf c Is CheckBox Then
                            myCheckbox = CType(c, CheckBox)

                            Query = Query & myCheckbox.Tag & ","
                            If myCheckbox.CheckState = CheckState.Checked Then
                                Query_Val = Query_Val & 1 & ","
                            Else
                                Query_Val = Query_Val & 0 & ","
                            End If

                        ElseIf TypeOf c Is RadioButton Then
                            ' A radio button with an empty Tag adds nothing to either list.
                            myRadioButton = CType(c, RadioButton)

                            If myRadioButton.Tag <> "" Then
                                ' "*" radio buttons are skipped by continuing the inner loop over
                                ' the group's children, so neither list gets an entry.
                                If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then
                                    Continue For
                                Else
                                    Query = Query & myRadioButton.Tag & ","
                                    If myRadioButton.Checked Then
                                        Query_Val = Query_Val & 1 & ","
                                    Else
                                        Query_Val = Query_Val & 0 & ","
                                    End If
                                End If
                            End If
                        End If
                    Next c
                Else
                    If TypeOf cntl Is ComboDORVANEX Then
                        cmb = CType(cntl, ComboDORVANEX)
                        Query = Query & cmb.Tag & ","
                        ' A top-level lookup combo writes its selected value as a quoted literal.
                        Query_Val = Query_Val + "'" & Isnothing(cmb.SelectedValue, 0) & "',"
                    ElseIf TypeOf cntl Is ComboBox Then
                        cmbox = CType(cntl, ComboBox)

                        ' A "%" combo stores its typed text, a "#" combo stores its SelectedIndex
                        ' as a number, and any other combo stores its text quoted.
                        If Strings.Left(cmbox.Tag, 1) = "%" Then
                            Query = Query & Strings.Right(cmbox.Tag, Len(cmbox.Tag) - 1) & ","
                            Query_Val = Query_Val + "'" & MySqlHelper.EscapeString(cmbox.Text) & "',"
                        ElseIf Strings.Left(cmbox.Tag, 1) = "#" Then
                            Query = Query & Strings.Right(cmbox.Tag, Len(cmbox.Tag) - 1) & ","
                            Query_Val = Query_Val & cmbox.SelectedIndex & ","
                        Else
                            Query = Query & cmbox.Tag & ","
                            Query_Val = Query_Val + "'" & MySqlHelper.EscapeString(cmbox.Text) & "',"
                        End If
                    ElseIf TypeOf cntl Is TextBox Then
                        ' Numeric top-level text boxes follow the same empty-means-0 rule as those
                        ' inside group boxes.
                        If Strings.Left(cntl.Tag, 1) = "#" Then
                            Query = Query & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & ","
                            If (IsDBNull(cntl.Text) Or cntl.Text.Trim = "") Then
                                Query_Val = Query_Val + "0,"
                            Else
                                Query_Val = Query_Val & Str(Double.Parse(cntl.Text)) & ","
                            End If

                        Else
                            Query = Query & cntl.Tag & ","
                            Query_Val = Query_Val + "'" & MySqlHelper.EscapeString(cntl.Text) & "',"
                        End If
                    ElseIf TypeOf cntl Is CheckBox Then
                        myCheckbox = CType(cntl, CheckBox)
                        Query = Query & myCheckbox.Tag & ","
                        If myCheckbox.CheckState = CheckState.Checked Then
                            Query_Val = Query_Val & 1 & ","
                        Else
                            Query_Val = Query_Val & 0 & ","
                        End If
                    ElseIf TypeOf cntl Is RadioButton Then
                        myRadioButton = CType(cntl, RadioButton)
                        If myRadioButton.Tag <> "" Then
                            If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then
                                Continue For
                            Else
                                Query = Query & myRadioButton.Tag & ","
                                If myRadioButton.Checked Then
                                    Query_Val = Query_Val & 1 & ","
                                Else
                                    Query_Val = Query_Val & 0 & ","
                                End If
                            End If
                        End If
                    End If
                End If


            Next
        Next
        ' Every control above leaves a trailing comma, so these fixed columns follow directly. The
        ' last one closes both parenthesised lists.
        Query = Query & "Tac_Type,"
        Query_Val = Query_Val & Tipo_de_Tactica & ","

        Query = Query & "TACTIC_ID,"
        Query_Val = Query_Val & New_Tactic_id & ","

        Query = Query & "PMT_POST_PAY)"
        Query_Val = Query_Val & 1 & ")"
        ' The column list and the value list are joined into a single statement.
        QueryInsert(Query + Query_Val)

    End Sub
    ''' <summary>
    ''' The outer loop visits only tab pages and their direct children. A GroupBox is opened exactly
    ''' one level, the same reach as in Create_Alter_EDS.
    ''' </summary>
    Private Sub Fill_Form()
        'Rellena el form

        For i = 0 To TabControl1.TabPages.Count - 1
            For Each ctrl As Object In TabControl1.TabPages(i).Controls
                If TypeName(ctrl) = "GroupBox" Then
                    For Each IND In ctrl.Controls
                        getData(IND)

                    Next IND

                Else
                    getData(ctrl)

                End If

            Next
        Next

        ' The title is built from dr, so dr must hold a row with OUTL_ID and Outl_Name.
        Me.Text = Translated_Str("Atributos OUTL:") & dr("OUTL_ID") & " / " & dr("Outl_Name")

    End Sub
    ''' <summary>
    ''' Any exception is caught per control, so Fill_Form goes on to the next control after one
    ''' fails.
    ''' </summary>
    Public Sub getData(cntl As Control)
        'Rellena el form

        Try

            If TypeOf cntl Is ComboDORVANEX Then

                combo = CType(cntl, ComboDORVANEX)
                ' An existing data source is cleared before the combo is refilled from the lookup
                ' table.
                If combo.DataSource Is Nothing Then

                Else
                    combo.DataSource.Clear()
                End If
                ' The filter is set on the table's shared DefaultView. Each call replaces the
                ' previous combo's filter before reading rows.
                Dim dv As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView

                dv.RowFilter = "[LK_GRP_NAME] = '" & combo.LookUp & "'"

                If dv.Count > 0 Then

                    FillComboBox(combo, dv.ToTable(), False, "")
                    ' When no lookup rows match, the combo is left unfilled and unselected.
                    If combo.Tag <> "" Then

                        combo.SelectedValue = If(Not IsDBNull(dr(combo.Tag)), dr(combo.Tag), 0)
                    End If
                End If

            ElseIf TypeOf cntl Is ComboBox Then
                ' A "#" combo gets its items from DLookup_Array on the stripped tag. Its stored
                ' number is used as the list index, which matches what Create_Alter_EDS saves for
                ' such combos.
                If Strings.Left(cntl.Tag, 1) = "#" Then
                    comboBox_ = cntl

                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)))

                    comboBox_.SelectedIndex = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)

                ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                    comboBox_ = cntl
                    ' A "%" combo only shows the stored text and its item list is not reloaded.
                    comboBox_.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), "")

                Else
                    comboBox_ = cntl
                    comboBox_.Items.Clear()
                    comboBox_.Items.AddRange(DLookup_Array(comboBox_.Tag))

                    comboBox_.SelectedIndex = NZ(dr(comboBox_.Tag), 0)

                End If

            ElseIf TypeOf cntl Is TextBox Then
                ' A tag that is empty or just "#" leaves the text box untouched.
                If (cntl.Tag <> "") And (cntl.Tag <> "#") Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        ' Latitude and longitude are shown raw, so their decimals are not rounded
                        ' away by the formatting below.
                        If cntl.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl.Tag.ToString.ToUpper = "#LONX_NUM" Then
                            cntl.Text = NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)
                        Else
                            ' The format is chosen from the runtime type name of the stored value,
                            ' for example Int32 or Int64. A DBNull value falls to the Double
                            ' branch as 0.
                            If dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)).GetType().Name.ToString.Contains("Int") Then
                                Dim d As Integer = Integer.Parse(CStr(NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)))
                                cntl.Text = d.ToString("N0", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            Else
                                Dim d As Double = Double.Parse(CStr(NZ(dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0)))
                                ' With "#.##" a value of 0 displays as an empty box, which
                                ' Create_Alter_EDS saves back as 0. The value 3.456 displays as
                                ' "3.46", and integers in the branch above get group separators,
                                ' for example 12345 becomes "12,345" in en-US.
                                cntl.Text = d.ToString("#.##", System.Globalization.CultureInfo.CurrentCulture.NumberFormat)
                            End If

                        End If ' LATY 

                    Else
                        cntl.Text = NZ(dr(cntl.Tag), "")
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = CType(cntl, CheckBox)
                ' Only a stored value of 1 checks the box. Null, 0 or any other number leaves it
                ' unchecked.
                If NZ(dr(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = CType(cntl, RadioButton)
                If myRadioButton.Tag <> "" Then
                    ' "*" radio buttons are left as they are, matching their omission when saving.
                    If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then
                        Exit Sub
                    Else
                        If NZ(dr(myRadioButton.Tag), 0) = 1 Then
                            myRadioButton.Checked = True
                        Else
                            myRadioButton.Checked = False
                        End If
                    End If
                End If

            End If

        Catch ex As Exception
            ' The Tag is appended to the message so the failing column can be identified.
            MsgBox(ex.Message & cntl.Tag)
        End Try

    End Sub

End Class
