Public Class Frm_Traffic_Settings
    Dim cntl As Control
    Dim myCheckbox As CheckBox
    Dim comboBox_ As ComboBox
    Dim myRadioButton As RadioButton
    Dim dt As New DataTable
    Dim dr As DataRow
    Dim tabComboDORVANEX As DataTable

    Private Sub Frm_Traffic_Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dt = BD.QueryView("SELECT * from FLUJOS_SETTINGS;")
        If dt.Rows.Count = 0 Then
            BD.QueryInsert("insert into  FLUJOS_SETTINGS(Taxis_Per_GNV) values (0);")
            dt = BD.QueryView("SELECT * from FLUJOS_SETTINGS;")
        End If
        ' The form reads and writes only this first row, and setData changes it in memory
        ' alongside the SQL text it builds.
        dr = dt.Rows(0)
        Me.Fill_Form()
    End Sub

    Private Sub Fill_Form()
        Dim ctl As Object, ctl2 As Object
        ' Only controls placed directly on the form or directly inside a GroupBox are visited, so
        ' controls inside panels or nested group boxes are not loaded.
        For Each ctl In Me.Controls
            If TypeName(ctl) = "GroupBox" Then
                For Each ctl2 In ctl.Controls
                    getData(ctl2)
                Next
            Else
                getData(ctl)
            End If
        Next

    End Sub


    ''' <summary>
    ''' Each control's Tag names its column in the settings row; a leading "#" marks a numeric
    ''' column, and a Tag of "" or "#" alone leaves a TextBox untouched.
    ''' </summary>
    Public Sub getData(cntl As Control)
        Try
            Dim valor As Double
            If TypeOf cntl Is TextBox Then
                If (cntl.Tag <> "" And cntl.Tag <> "#") Then
                    If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                        ' The "#" is stripped, so Tag "#Taxis_Per_GNV" reads column Taxis_Per_GNV;
                        ' NZ is given 0 as the fallback, and the number is shown with the
                        ' invariant culture, so 0.7 appears as "0.7" whatever the machine's
                        ' locale.
                        valor = Double.Parse(NZ(dr(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)), 0))
                        cntl.Text = valor.ToString(Globalization.CultureInfo.InvariantCulture)
                    Else
                        cntl.Text = NZ(dr.Item(cntl.Tag), "")
                    End If
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                ' Only a stored value of 1 checks the box; 0, any other number, or the fallback 0
                ' unchecks it.
                If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                    myCheckbox.CheckState = CheckState.Checked
                Else
                    myCheckbox.CheckState = CheckState.Unchecked
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    ' Radio buttons whose Tag starts with "*" are left as designed and not bound
                    ' to a column.
                    If myRadioButton.Tag.ToString().Substring(0, 1) = "*" Then
                        Exit Sub
                    End If
                    If NZ(dr.Item(myRadioButton.Tag), 0) = 1 Then
                        myRadioButton.Checked = True
                    Else
                        myRadioButton.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' The error is caught per control, so the message names the failing Tag and loading
            ' goes on with the next control.
            MsgBox(ex.Message & cntl.Tag)
        End Try
    End Sub
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles Save.Click
        Me.Cursor = Cursors.WaitCursor
        Save_Attributes()
        ' Save_Attributes handles its own errors, so the form closes even when saving showed an
        ' error message.
        Me.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Update_Str is passed ByRef, so each call appends "column=value, " to the caller's statement,
    ''' and the same value is put into dr.
    ''' </summary>
    Public Sub setData(ByRef Update_Str As String, cntl As Object)
        Try
            If (TypeOf cntl Is ComboBox) Then
                comboBox_ = cntl
                If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                    ' A "#" combo stores the selected position rather than its text: choosing the
                    ' third item writes "=2", and no selection writes "=-1".
                    Update_Str = Update_Str & Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & comboBox_.SelectedIndex & ", "
                    dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.SelectedIndex
                ElseIf Microsoft.VisualBasic.Left(cntl.Tag, 1) = "%" Then
                    Update_Str = Update_Str & Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=""" & comboBox_.Text & """" & ", "
                    ' The SQL gets the combo text exactly as shown, while dr keeps it trimmed and
                    ' upper-cased.
                    dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)) = comboBox_.Text.Trim.ToUpper
                Else
                    Update_Str = Update_Str & cntl.Tag & "=""" & cntl.Text & """, "
                    dr.Item(cntl.Tag) = comboBox_.Text
                End If
            ElseIf TypeOf cntl Is TextBox Then
                If Microsoft.VisualBasic.Left(cntl.Tag, 1) = "#" Then
                    ' Empty text is saved as 0. Double.Parse reads the text with the invariant
                    ' culture, while Str always writes a period and a leading space for
                    ' non-negative values, e.g. "0.70" becomes "CTAS_Camperos_Per_Gasoline= .7, ".
                    Update_Str = Update_Str & Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1) & "=" & Str(If(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, Double.Parse(cntl.Text, Globalization.CultureInfo.InvariantCulture))) & ", "
                    ' The row receives the text produced by Str, such as " .7", not a Double.
                    dr.Item(Microsoft.VisualBasic.Right(cntl.Tag, Len(cntl.Tag) - 1)) = Str(If(IsDBNull(cntl.Text) Or cntl.Text.trim = "", 0, Double.Parse(cntl.Text, Globalization.CultureInfo.InvariantCulture)))
                Else
                    Update_Str = Update_Str & cntl.Tag & "=""" & cntl.Text & """, "
                    dr.Item(cntl.Tag) = cntl.Text.Trim.ToUpper
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                myCheckbox = cntl
                If myCheckbox.CheckState = CheckState.Checked Then
                    ' Checkbox columns always get 1 or 0, so every CheckBox on the form adds one
                    ' assignment.
                    Update_Str = Update_Str & myCheckbox.Tag & "=1" & ", "
                    dr.Item(myCheckbox.Tag) = 1
                Else
                    dr.Item(myCheckbox.Tag) = 0
                    Update_Str = Update_Str & myCheckbox.Tag & "=0" & ", "
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                myRadioButton = cntl
                If myRadioButton.Tag <> "" Then
                    If myRadioButton.Tag.ToString().Substring(0, 1) <> "" Then
                        Exit Sub
                    End If
                    If myRadioButton.Checked = True Then
                        Update_Str = Update_Str & myRadioButton.Tag & "=1" & ", "
                        dr.Item(myRadioButton.Tag) = 1
                    Else
                        dr.Item(myRadioButton.Tag) = 0
                        Update_Str = Update_Str & myRadioButton.Tag & "=0" & ", "
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox("Error: " & ex.Message & "-::-" & cntl.tag)

        End Try

    End Sub

    Public Sub Save_Attributes()
        Dim ctl As Object
        Dim Update_Str As String
        Try
            Me.Cursor = Cursors.WaitCursor
            Update_Str = ""
            Update_Str = "Update FLUJOS_SETTINGS Set "
            ' The loop reuses the class field cntl as its variable, walking controls in the same
            ' order Fill_Form does.
            For Each cntl In Me.Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each ctl In cntl.Controls
                        setData(Update_Str, ctl)
                    Next
                Else
                    setData(Update_Str, cntl)
                End If
            Next
            ' Removes the final ", " left by the last appended assignment.
            Update_Str = Update_Str.Substring(0, Update_Str.Length - 2)
            ' The statement has no WHERE clause, so the values go to every row of FLUJOS_SETTINGS;
            ' the Load handler makes sure at least one row exists.
            BD.QueryUpdate(Update_Str)
            Me.Cursor = Cursors.Default
            MsgBox("Store attributes have been saved")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
