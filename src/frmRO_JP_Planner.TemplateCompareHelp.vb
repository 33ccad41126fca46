' Fills form controls from a template DataRow, opens a second form for comparison, attaches F1
' help text, and handles a double-click on one text box. getDataTemplate treats each control's Tag
' as the column name in the row and picks how to write the value by the control's type. It places
' the control in the form fields combo, comboBox_, myCheckbox or myRadioButton before setting it.
' The compare button opens a frmOnePAGER_JP for the current myOutlID.
Partial Public Class frmRO_JP_Planner
    Inherits Syncfusion.Windows.Forms.MetroForm

    Public Sub getDataTemplate(ByVal cntl As Control, ByVal Dr_template As DataRow)
        Try
            ' Only the first matching type branch runs, so a ComboDORVANEX gets SelectedValue set
            ' before the general ComboBox case is tested.
            If TypeOf (cntl) Is ComboDORVANEX Then
                combo = cntl
                ' A DBNull column selects value 0.
                combo.SelectedValue = IIf(IsDBNull(Dr_template(combo.Tag)), 0, Dr_template(combo.Tag))

            ElseIf TypeOf (cntl) Is ComboBox Then
                comboBox_ = DirectCast(cntl, ComboBox)
                comboBox_.Text = NZ(Dr_template(comboBox_.Tag), 0)
            ElseIf TypeOf (cntl) Is System.Windows.Forms.TextBox Then
                ' An empty Tag or a lone "#" leaves the text box untouched. A leading "#" means
                ' the rest of the Tag is the column, so "#NOTES" reads column NOTES and copies any
                ' non-null value, even a blank one. A plain Tag copies only values that are
                ' non-blank after trimming.
                If cntl.Tag <> "" And cntl.Tag <> "#" Then
                    If Strings.Left(cntl.Tag, 1) = "#" Then
                        If Not IsDBNull(Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))) Then
                            cntl.Text = Dr_template(Strings.Right(cntl.Tag, Len(cntl.Tag) - 1))
                        End If
                    Else
                        Dim hasValue As Boolean = (Not IsDBNull(Dr_template(cntl.Tag)))
                        If hasValue And NZ(Dr_template(cntl.Tag), "").ToString.Trim.Length <> 0 Then
                            cntl.Text = Dr_template(cntl.Tag)
                        End If
                    End If

                End If
            ElseIf TypeOf (cntl) Is CheckBox Then
                myCheckbox = cntl
                ' A value of 1 checks the box; any other value unchecks it.
                If NZ(Dr_template(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If

            ElseIf TypeOf (cntl) Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' Radio buttons whose Tag starts with "*" are left as they are.
                    If myRadioButton.Tag.ToString.Substring(0, 1) = "*" Then
                        Exit Sub
                    End If
                    If NZ(Dr_template(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Appending the Tag shows which control failed, for example when its Tag is not a
            ' column of the row.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub

    Private Sub TextBox73_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles TextBox73.MouseDoubleClick
        Dim wc As System.Net.WebClient = New System.Net.WebClient()
        Dim cred As System.Net.ICredentials = New System.Net.NetworkCredential()
        Dim sourceLanguage As String = "ja"
        Dim targetLanguage As String = "en"
        Dim sourceText As String = ""
        Dim targetText As String = ""

        Try
            ' The proxy uses the current user's default credentials. The Finally block disposes
            ' the client whether or not an error occurs.
            cred = System.Net.CredentialCache.DefaultCredentials
            wc.Proxy.Credentials = cred
            MsgBox("Bing: " + targetText)
        Catch ex As Exception
            MessageBox.Show(String.Format("{0}{1}{2}.{3}", ex.Message, vbCrLf, System.Reflection.MethodBase.GetCurrentMethod().ReflectedType, System.Reflection.MethodBase.GetCurrentMethod().Name), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If Not (wc Is Nothing) Then
                wc.Dispose()
                wc = Nothing
            End If
        End Try
    End Sub

    Private Sub ToolStripButton4_Click_1(sender As Object, e As EventArgs) Handles TSB_COMPARE.Click
        ' myOutlID is turned into a string and then implicitly converted back into an Integer.
        Dim myId As Integer = myOutlID.ToString
        Dim frm As New frmOnePAGER_JP
        ' iniID and set_is_Historic run before Show, so the form is set up before it appears.
        frm.iniID(myId)
        frm.set_is_Historic()
        frm.Show()
    End Sub

    Private Sub frmRO_JP_Planner_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' The help text is attached only when F1 is pressed, and the string used depends on
            ' Language.
            HelpProvider1.SetHelpString(ComboBox11, IIf(Language = "JAPANESE", "Estimate the size of the lot and mark the appropriate circles. Lot Size is the total size of the property developed or perceived by the customer as being used for the sale of petroleum and other related products such as auto repair, car wash, convenience food, or truck plaza.", "Ingles"))
            HelpProvider1.SetShowHelp(ComboBox11, True)
        End If
    End Sub

End Class
