' The shared bodies of setData, Save_Attributes_to_OUTL1 and Clear_Form for frmJP_Survey, frmLAGAS_2Tabs,
' frmGasLatNew2analyzer and frmNewLAGAS_deprecated. The rules are those of frmLA_GAS_SURVEY's
' own copies (Tag "#COL" numeric, "%COL" free text, plain COL text; RadioButtonDORVANEX writes BCGfield=Tag).
Imports MySql.Data.MySqlClient

Module SurveyData

    ' Appends "COL=value, " for one tagged control to Update_Str and copies the value into dr.
    Public Function SurveySetData(ByRef Update_Str As String, cntl As Object, dr As DataRow) As Boolean
        ' Any exception, such as a column missing from dr, is shown with the control's tag and
        ' returns False, which makes SurveySaveTabs stop the save.
        Try
            Dim tag As String = If(cntl.Tag Is Nothing, "", cntl.Tag.ToString)
            Dim col As String = If(tag.StartsWith("#") Or tag.StartsWith("%"), tag.Substring(1), tag)
            ' Tested before ComboBox so this type always takes this branch, and it uses the whole
            ' tag as the column name.
            If TypeOf cntl Is ComboDORVANEX Then
                If tag = "" Then Return True
                Update_Str = Update_Str & tag & "=" & QCONTROL_JP.Isnothing(cntl.SelectedValue, 0) & ", "
                dr(tag) = QCONTROL_JP.Isnothing(cntl.SelectedValue, 0)
            ElseIf TypeOf cntl Is ComboBox Then
                If tag = "" Then Return True
                ' A "#" combo stores its SelectedIndex, so a combo with nothing selected writes
                ' -1.
                If tag.StartsWith("#") Then
                    Update_Str = Update_Str & col & "=" & cntl.SelectedIndex & ", "
                    dr(col) = cntl.SelectedIndex
                Else
                    ' The statement gets the text as typed, while dr gets it trimmed and
                    ' upper-cased.
                    Update_Str = Update_Str & col & "=" & Chr(34) & MySqlHelper.EscapeString(cntl.Text) & Chr(34) & ", "
                    dr(col) = cntl.Text.Trim.ToUpper
                End If
            ElseIf TypeOf cntl Is TextBox Then
                ' LAST_MODIFIED is skipped here because SurveySaveTabs appends it to every
                ' statement.
                If tag = "" Or tag = "LAST_MODIFIED" Then Return True
                If tag.StartsWith("#") Then
                    ' A blank numeric box is saved as 0.
                    Dim v As String = Str(IIf(cntl.Text.Trim = "", 0, cntl.Text))
                    Update_Str = Update_Str & col & "=" & v & ", "
                    dr(col) = v
                Else
                    Update_Str = Update_Str & tag & "=" & Chr(34) & MySqlHelper.EscapeString(cntl.Text) & Chr(34) & ", "
                    dr(tag) = cntl.Text.Trim.ToUpper
                End If
            ElseIf TypeOf cntl Is CheckBox Then
                If tag = "" Then Return True
                Update_Str = Update_Str & tag & "=" & IIf(cntl.Checked, 1, 0) & ", "
                dr(tag) = IIf(cntl.Checked, 1, 0)
            ElseIf TypeOf cntl Is GroupBox Then
                ' Only RadioButtonDORVANEX children are visited, and their results are ignored, so
                ' a nested GroupBox never fails the save.
                For Each item In cntl.Controls
                    If TypeOf item Is RadioButtonDORVANEX Then SurveySetData(Update_Str, item, dr)
                Next
            ElseIf TypeOf cntl Is RadioButtonDORVANEX Then
                If cntl.BCGfield.Length > 0 And cntl.Checked = True Then
                    Update_Str = Update_Str & cntl.BCGfield & "=" & cntl.Tag & ", "
                    dr(cntl.BCGfield) = cntl.Tag
                End If
            ElseIf TypeOf cntl Is RadioButton Then
                If tag = "" Then Return True
                ' A plain RadioButton whose tag lacks "#" returns False and aborts the whole save.
                If Not tag.StartsWith("#") Then Return False
                Update_Str = Update_Str & tag & "=" & IIf(cntl.Checked, 1, 0) & ", "
                dr(tag) = IIf(cntl.Checked, 1, 0)
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message + ControlChars.Cr + "In the field: " & cntl.tag)
            Return False
        End Try
    End Function

    ' One UPDATE per tab page of OUTL (outl) or of the OUTL_HISTORIC row dated fecha; brand (if given) goes into P2_BR_NAME.
    Public Function SurveySaveTabs(tabs As TabControl, dr As DataRow, outl As Boolean, fecha As DateTime, brand As String) As Boolean
        Try
            ' Each page is sent as its own UPDATE, so if a later page fails, the pages before it
            ' have already been sent.
            For index = 0 To tabs.TabPages.Count - 1
                Dim Update_Str As String = If(outl, "Update OUTL Set ", "Update OUTL_HISTORIC Set ")
                For Each cntl In tabs.TabPages.Item(index).Controls
                    ' Top-level GroupBoxes are unpacked here, so SurveySetData's own GroupBox
                    ' branch is reached only for a GroupBox nested inside another.
                    If TypeName(cntl) = "GroupBox" Then
                        For Each item In cntl.Controls
                            If SurveySetData(Update_Str, item, dr) = False Then Return False
                        Next item
                    ElseIf SurveySetData(Update_Str, cntl, dr) = False Then
                        Return False
                    End If
                Next
                ' Nothing skips the brand, while an empty string writes an empty P2_BR_NAME.
                If brand IsNot Nothing Then Update_Str = Update_Str & " P2_BR_NAME=" & Chr(34) & MySqlHelper.EscapeString(UCase(brand)) & Chr(34) & " ,"
                ' Every earlier entry ends in ", ", and LAST_MODIFIED closes the list with no
                ' trailing comma.
                Update_Str = Update_Str & " LAST_MODIFIED=" & Chr(34) & ZALLALIA.Utilities.AssembleDateTime(fecha) & Chr(34) & " Where ID=" & dr("ID")
                ' A historic row is matched by ID plus a Fecha equal to the same formatted fecha
                ' used for LAST_MODIFIED.
                If Not outl Then Update_Str = Update_Str & " and Fecha='" & ZALLALIA.Utilities.AssembleDateTime(fecha) & "'"
                BD.QueryUpdate(Update_Str)
            Next index
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

    ' Blanks the tagged controls of every tab page (one GroupBox deep).
    Public Sub SurveyClearTabs(tabs As TabControl)
        For Each page As TabPage In tabs.TabPages
            For Each cntl As Control In page.Controls
                If TypeName(cntl) = "GroupBox" Then
                    For Each item As Control In cntl.Controls
                        ClearControl(item)
                    Next
                Else
                    ClearControl(cntl)
                End If
            Next
        Next
    End Sub

    Private Sub ClearControl(cntl As Control)
        If TypeOf cntl Is ComboBox Then
            ' After clearing, a "#" combo saves -1.
            If CType(cntl, ComboBox).Items.Count > 0 Then CType(cntl, ComboBox).SelectedIndex = -1
        ElseIf TypeOf cntl Is TextBox Then
            ' A "#" box is reset to "0" so that a later save writes 0.
            cntl.Text = If(CStr(cntl.Tag & "").StartsWith("#"), "0", "")
        ElseIf TypeOf cntl Is CheckBox Then
            CType(cntl, CheckBox).Checked = False
        ElseIf TypeOf cntl Is RadioButton Then
            ' This also unchecks RadioButtonDORVANEX buttons, after which no BCGfield is written
            ' until one is checked.
            CType(cntl, RadioButton).Checked = False
        End If
    End Sub

End Module
