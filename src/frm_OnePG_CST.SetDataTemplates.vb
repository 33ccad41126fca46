Option Explicit On
Imports Syncfusion.Windows.Forms

Partial Public Class frm_OnePG_CST
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Builds one SET fragment and one row update per control. Update_Str is passed ByRef, so the
    ''' caller keeps one growing string across calls, and each call appends "column=value, ". The
    ''' trailing ", " is left for the caller to deal with. The same value is written into dr under
    ''' the column named by the control's Tag. A leading "#" or "%" on a Tag is stripped to get the
    ''' column name.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, ByVal cntl As Object)

        If TypeOf (cntl) Is ComboDORVANEX Then
            combo = cntl
            Update_Str = Update_Str & combo.Tag & "=" & Isnothing(combo.SelectedValue, 0) & ", "
            dr(combo.Tag) = Isnothing(combo.SelectedValue, 0)

        ElseIf TypeOf (cntl) Is System.Windows.Forms.ComboBox Then
            comboBox_ = cntl
            ' combobox stored as numbers
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' A "#" tag stores the position of the selected item, not its text. For example,
                ' tag "#KIND" with the third item selected gives "KIND=2, ", and with nothing
                ' selected it gives "KIND=-1, ".
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
                ' combobox stored as text
            ElseIf Strings.Left(cntl.Tag, 1) = "%" Then
                ' A "%" tag stores the visible text, wrapped in double quotes (Chr(34)) in
                ' Update_Str but stored unquoted in dr.
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Chr(34) & comboBox_.Text & Chr(34) & ", "
                dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.Text
                ' normal combobox
            Else
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & cntl.Text & Chr(34) & ", "
                dr(cntl.Tag) = comboBox_.Text
            End If

        ElseIf TypeOf (cntl) Is TextBox Then
            'if textbox only data should be converted to number
            If Strings.Left(cntl.Tag, 1) = "#" Then
                ' The column name is appended first, and one of the two branches below supplies
                ' the value.
                Update_Str = Update_Str & Strings.Right(cntl.Tag, Len(cntl.Tag) - 1) & "="
                'an empty field is stored as 0
                If IsDBNull(cntl.Text) Or cntl.Text.trim = "" Then
                    ' Empty or all-blank text is written as 0 in both Update_Str and dr.
                    Update_Str = Update_Str & "0" & ", "
                    dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = 0
                Else
                    'check if the column data type is Int
                    If dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)).GetType.Name.ToString().Contains("Int") Then
                        ' The Int test reads the type of the value the row holds now, not the
                        ' column's declared type, so a DBNull cell takes the Else branch.
                        ' Double.Parse uses the current culture and throws on text such as "12a".
                        dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Double.Parse(cntl.Text)
                        Update_Str = Update_Str & Double.Parse(cntl.Text) & ", "
                    Else
                        Dim numText = Str(Double.Parse(cntl.Text))
                        ' Str always uses a period as the decimal mark and puts a leading space
                        ' before non-negative numbers, so 3.5 is appended as " 3.5".
                        Update_Str = Update_Str & Str(Double.Parse(cntl.Text)) & ", "
                        dr(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Double.Parse(cntl.Text)
                    End If
                End If
            Else
                ' Untagged text boxes are stored as quoted text.
                Update_Str = Update_Str & cntl.Tag & "=" & Chr(34) & cntl.Text & Chr(34) & ", "
                dr(cntl.Tag) = cntl.Text
            End If
        ElseIf TypeOf (cntl) Is CheckBox Then
            myCheckbox = cntl
            ' Only Checked gives 1; Unchecked and Indeterminate both give 0.
            If myCheckbox.CheckState = CheckState.Checked Then
                Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                dr(myCheckbox.Tag) = 1
            Else
                dr(myCheckbox.Tag) = 0
                Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
            End If
        ElseIf TypeOf (cntl) Is RadioButton Then
            myRadioButton = cntl
            If myRadioButton.Tag <> "" Then
                ' A radio button whose Tag starts with "*" adds nothing to Update_Str or dr. One
                ' with an empty Tag is skipped by the test above.
                If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then Exit Sub

                If myRadioButton.Checked Then
                    Update_Str = Update_Str & myRadioButton.Tag & "=1" & ", "
                    dr(myRadioButton.Tag) = 1

                Else
                    dr(myRadioButton.Tag) = 0
                    Update_Str = Update_Str & myRadioButton.Tag & "=0" & ", "
                End If
            End If

        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' apply templates
        applyTemplates("Store")
    End Sub
    ''' <summary>
    ''' Shows the template picker for the given area. On OK it reads every TEMPLATE_ALTER row of the
    ''' chosen template and pushes each SpecificValue into the control whose Tag names that row's
    ''' Field. Cancel changes nothing.
    ''' </summary>
    Public Sub applyTemplates(area As String)
        ' apply templates
        Dim dt As DataTable
        Dim i As Integer
        Dim var_name As String
        Dim cntl As Control

        Dim myTemplates As New frmApplyTemplaresRO
        myTemplates.Area_RO = area

        If myTemplates.ShowDialog() = DialogResult.OK Then
            dt = BD.QueryView("select * from TEMPLATE_ALTER where Template_Id= " & myTemplates.TemplateID)
            For i = 0 To dt.Rows.Count - 1
                ' collect the variable name
                var_name = dt.Rows(i).Item("Field")
                ' find the control
                cntl = Find_RO_Control(var_name)

                ' next line added to inform variable name from field name assignment (example: setting PUMB_h variable from BR_PUMB variable
                dt.Rows(i).Item("Field") = var_name

                ' Fields with no matching control are skipped silently.
                If Not cntl Is Nothing Then

                    'Info to view what is going on in apply paramters
                    Debug.Print(i.ToString + ", " + dt.Rows(i).Item("SpecificValue").ToString + ", " & cntl.Tag)

                    ' TypeName must equal the exact class name, so subclasses of these controls
                    ' get no value.
                    If TypeName(cntl) = "ComboBox" Then
                        ' if control name is BR_NAME it is numeric
                        If cntl.Tag Like "%BR_NAME" Then
                            ' In VB Like, "%" is not a wildcard, so only the exact tag "%BR_NAME"
                            ' takes this branch, and its value is used as a list position.
                            CType(cntl, ComboBox).SelectedIndex = NZ(dt.Rows(i).Item("SpecificValue"), 0)
                        Else
                            CType(cntl, ComboBox).Text = NZ(dt.Rows(i).Item("SpecificValue"), "")
                        End If
                    ElseIf TypeName(cntl) = "ComboDORVANEX" Then
                        CType(cntl, ComboDORVANEX).SelectedIndex = NZ(dt.Rows(i).Item("SpecificValue"), 0)
                    ElseIf TypeName(cntl) = "CheckBox" Then
                        ' Any nonzero value checks the box, and 0 or null unchecks it.
                        CType(cntl, CheckBox).Checked = NZ(dt.Rows(i).Item("SpecificValue"), 0)
                    ElseIf TypeName(cntl) = "TextBox" Then
                        ' A null value shows as "0".
                        cntl.Text = NZ(dt.Rows(i).Item("SpecificValue"), "0")
                    End If
                End If
            Next
            ' Runs once, after all template values are in place.
            Set_Error_Mesages()
        End If
    End Sub


    ''' <summary>
    ''' Searches Panel1's direct children and the children of each GroupBox one level down, and
    ''' returns the first control whose Tag matches, or Nothing. Inside groups, CheckBox and combo
    ''' tags are compared as-is, so a "%"-prefixed group combo is never found. At the top level "%"
    ''' is stripped, and for TextBox both "%" and "#" are stripped. Plain RadioButtons are never
    ''' matched.
    ''' </summary>
    Private Function Find_RO_Control(ByRef _var_name As String) As Control
        Find_RO_Control = Nothing

        For Each cntl In Me.Panel1.Controls

            If TypeName(cntl) = "GroupBox" Then
                For Each ctlGrp As Control In cntl.Controls
                    If TypeName(ctlGrp) = "CheckBox" Or TypeName(ctlGrp) = "ComboBox" Or
                                                    TypeName(ctlGrp) = "ComboDORVANEX" Or TypeName(ctlGrp) = "RadioButtonDORVANEX" Then
                        If ctlGrp.Tag = _var_name Then Return ctlGrp
                    ElseIf TypeName(ctlGrp) = "TextBox" Then
                        If ctlGrp.Tag.ToString.Replace("%", "").Replace("#", "") = _var_name Then Return ctlGrp
                    End If
                Next
            ElseIf TypeName(cntl) <> "Label" And TypeName(cntl) <> "Button" Then
                If TypeName(cntl) = "CheckBox" Or TypeName(cntl) = "ComboBox" Or
                                                TypeName(cntl) = "ComboDORVANEX" Or TypeName(cntl) = "RadioButtonDORVANEX" Then
                    If cntl.Tag.Replace("%", "") = _var_name Then Return cntl

                ElseIf TypeName(cntl) = "TextBox" Then
                    If cntl.Tag.ToString.Replace("%", "").Replace("#", "") = _var_name Then Return cntl
                End If
            End If
        Next
    End Function


    ''' <summary>
    ''' After a Yes, clears check boxes, ComboDORVANEX text and text boxes that sit inside Panel1's
    ''' GroupBoxes only. Top-level controls and dr stay unchanged until setData runs.
    ''' </summary>
    Private Sub butTcClear_Click_1(sender As Object, e As EventArgs) Handles butTcClear.Click
        Dim mbres As MsgBoxResult = MsgBox("Are you sure you want to clear all the C-Store data?", MsgBoxStyle.YesNo, "Clear C-Store Data")
        If mbres = MsgBoxResult.Yes Then

            For Each cntl In Panel1.Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each c As Control In cntl.Controls
                        If TypeName(c) = "CheckBox" Then
                            Dim myCheckbox As CheckBox
                            myCheckbox = c
                            myCheckbox.Checked = False

                        End If
                        If TypeName(c) = "ComboDORVANEX" Then
                            Dim combo As ComboDORVANEX
                            combo = c
                            combo.Text = ""

                        End If
                        If TypeName(c) = "TextBox" Then
                            c.Text = ""

                        End If

                    Next
                End If
            Next
        Else
            Exit Sub
        End If

    End Sub
End Class
