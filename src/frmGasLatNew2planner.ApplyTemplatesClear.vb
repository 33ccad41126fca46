' Copies a saved template onto the form and manages the C-Store section of the
' frmGasLatNew2planner form. applyTemplates opens frmApplyTemplaresRO for an area and reads the
' chosen template's Field and SpecificValue rows. It passes each Field to Find_RO_Control, which
' searches every tab page for a control whose Tag matches, and writes the value according to the
' control's runtime type. The clear button blanks a fixed set of C-Store controls after a Yes/No
' prompt. CheckBox50 shows or hides a group of dependent check boxes.
Partial Public Class frmGasLatNew2planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    Public Sub applyTemplates(area As String)
        Dim FRM As New frmApplyTemplaresRO
        FRM.Area_RO = area
        ' Only an OK result applies anything; cancelling leaves every control as it was.
        If FRM.ShowDialog() = DialogResult.OK Then
            ' Each TEMPLATE_ALTER row of the selected template pairs a Field, which is matched
            ' against control Tags, with the SpecificValue to write.
            Dim dtRS As DataTable = BD.QueryView("select * from TEMPLATE_ALTER where Template_Id= " & FRM.TemplateID)
            For i As Integer = 0 To dtRS.Rows.Count - 1
                Dim FieldName As String = dtRS.Rows(i).Item("Field")
                ' A Field that matches no control comes back as Nothing, and that row is skipped
                ' without notice.
                Dim cntl As Control = Find_RO_Control(FieldName)
                dtRS.Rows(i).Item("Field") = FieldName
                If Not cntl Is Nothing Then
                    Debug.Print(i.ToString & ", " & dtRS.Rows(i).Item("SpecificValue").ToString & ", " & cntl.Tag)

                    ' TypeName gives the runtime class name without its namespace. A ComboDORVANEX
                    ' therefore falls under its own case, not "ComboBox".
                    Select Case TypeName(cntl)
                        Case "ComboBox"
                            ' The pattern holds no Like wildcards, so only a Tag of exactly
                            ' %BR_NAME sets SelectedIndex; any other ComboBox gets the value as
                            ' its Text.
                            If cntl.Tag Like "%BR_NAME" Then
                                DirectCast(cntl, ComboBox).SelectedIndex = Class1.NZ(dtRS.Rows(i).Item("SpecificValue"), 0)
                            Else
                                DirectCast(cntl, ComboBox).Text = Class1.NZ(dtRS.Rows(i).Item("SpecificValue"), "")
                            End If
                        Case "ComboDORVANEX"
                            DirectCast(cntl, ComboDORVANEX).SelectedIndex = Class1.NZ(dtRS.Rows(i).Item("SpecificValue"), 0)
                        Case "CheckBox"
                            DirectCast(cntl, CheckBox).Checked = Class1.NZ(dtRS.Rows(i).Item("SpecificValue"), 0)
                        Case "TextBox"
                            ' Text boxes are given a fallback of "0", while combo box text falls
                            ' back to "".
                            cntl.Text = Class1.NZ(dtRS.Rows(i).Item("SpecificValue"), "0")
                    End Select
                End If
            Next
            ' This runs once, after every template row has been written, rather than once per
            ' field.
            Set_Error_Mesages()
        End If
    End Sub
    ''' <summary>
    ''' Tab pages are searched in order and the first control whose normalised Tag matches wins.
    ''' Only controls placed directly on a page or inside a GroupBox one level down are reached.
    ''' </summary>
    Private Function Find_RO_Control(ByRef _var_name As String) As Control
        For p = 0 To TabControl1.TabPages.Count - 1
            For Each cntl In TabControl1.TabPages(p).Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each groupBoxControl As Control In cntl.Controls
                        If TypeName(groupBoxControl) = "CheckBox" Or TypeName(groupBoxControl) = "ComboBox" Or TypeName(groupBoxControl) = "ComboDORVANEX" Or TypeName(groupBoxControl) = "RadioButtonDORVANEX" Then
                            ' Inside a GroupBox, check boxes and combos are compared with their
                            ' raw Tag, so a "%" in the Tag prevents a match there.
                            If groupBoxControl.Tag = _var_name Then Return groupBoxControl
                        ElseIf TypeName(groupBoxControl) = "TextBox" Then

                            ' For a TextBox, "%" and "#" are stripped, so a Tag of "%P3_vol#"
                            ' matches the field "P3_vol".
                            If groupBoxControl.Tag.ToString.Replace("%", "").Replace("#", "") = _var_name Then Return groupBoxControl

                        End If
                    Next


                ElseIf Not TypeName(cntl) = "Label" And Not TypeName(cntl) = "Button" Then
                    If TypeName(cntl) = "CheckBox" Or TypeName(cntl) = "ComboBox" Or TypeName(cntl) = "ComboDORVANEX" Or TypeName(cntl) = "RadioButtonDORVANEX" Then

                        ' On a page itself, only "%" is stripped for these control types.
                        If cntl.Tag.Replace("%", "") = _var_name Then Return cntl
                    ElseIf TypeName(cntl) = "TextBox" Then
                        Debug.Print(cntl.Tag.ToString.Replace("%", "").Replace("#", ""))
                        If cntl.Tag.ToString.Replace("%", "").Replace("#", "") = _var_name Then Return cntl
                    End If
                End If


            Next
        Next
        Return Nothing
    End Function

    Private Sub butTcClear_Click_1(sender As Object, e As EventArgs) Handles butTcClear.Click
        ' Answering No returns at once and changes nothing.
        Dim A As MsgBoxResult = MsgBox("Are you sure you want to clear the C-Store data?", MsgBoxStyle.YesNo, "Clear C-Store Data")
        If A = MsgBoxResult.Yes Then
            cboCSTBrand.Text = ""
            chbP3_offr_ans.Checked = False
            ComboBox16.Text = ""
            txtP3_vol.Text = ""

            ComboBox17.Text = ""
            ComboBox18.Text = ""
            ComboBox19.Text = ""
            ComboBox20.Text = ""
            TextBox27.Text = ""
            TextBox55.Text = ""
            TextBox34.Text = ""
            TextBox56.Text = ""
            TextBox57.Text = ""
            TextBox86.Text = ""
            cboPrice.Text = ""
            CheckBox9.Checked = False
            CheckBox13.Checked = False
            CheckBox14.Checked = False
            CheckBox15.Checked = False
            CheckBox19.Checked = False
            CheckBox48.Checked = False

            CheckBox49.Checked = False
            ' If CheckBox50 was checked, unchecking it raises its CheckedChanged handler, which
            ' also hides and unchecks its dependent boxes.
            CheckBox50.Checked = False
            CheckBox51.Checked = False
            ComboDORVANEX8.Text = ""
            ComboDORVANEX9.Text = ""
            ComboDORVANEX10.Text = ""

        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' Checking only makes the dependent boxes visible and leaves their states alone. Unchecking
    ''' hides each one and also clears it, so hidden boxes never stay checked.
    ''' </summary>
    Private Sub CheckBox50_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox50.CheckedChanged
        If CheckBox50.Checked = True Then
            CheckBox19.Visible = True
            CheckBox61.Visible = True
            CheckBox62.Visible = True
            CheckBox63.Visible = True
            CheckBox64.Visible = True
            CheckBox65.Visible = True
            CheckBox59.Visible = True
            CheckBox47.Visible = True
            CheckBox13.Visible = True
        Else
            CheckBox19.Visible = False
            CheckBox19.Checked = False
            CheckBox61.Visible = False
            CheckBox61.Checked = False
            CheckBox62.Visible = False
            CheckBox62.Checked = False
            CheckBox63.Visible = False
            CheckBox63.Checked = False
            CheckBox64.Visible = False
            CheckBox64.Checked = False
            CheckBox65.Visible = False
            CheckBox65.Checked = False
            CheckBox59.Visible = False
            CheckBox59.Checked = False
            CheckBox47.Visible = False
            CheckBox47.Checked = False
            CheckBox13.Visible = False
            CheckBox13.Checked = False
        End If
    End Sub

End Class
