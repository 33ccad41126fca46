' Opens the store-attributes form for a new or an existing OUTL record, loading lookup data,
' translating visible texts, attaching context help and wiring change tracking. ROForm_Load runs
' the steps in a fixed order: it sets visibility and print settings, loads the LK lookups and the
' brand combos, then either clears the form for a new record or reads the OUTL row for myOutlID
' into dt and dr before calling Fill_Form. Fill_Form and the translation pass both walk each tab
' page, its GroupBoxes and one nested GroupBox level. The help pass stops at the first GroupBox
' level. AddDirtyEvent comes last, after every value and text is set.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class frmJP_Survey
    Inherits System.Windows.Forms.Form

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Planner runs can never save from this form, so its Save button is hidden.
        If _AppID = Utilities.AppID.Planner Then Save.Visible = False

        ' Both navigation buttons are set in each branch, so their visibility depends only on the
        ' company and never on the designer default.
        If ApplicationEmpresaUser = "DORVANEX" Then
            butDORVANEXNext.Visible = True
            butDORVANEXPrevious.Visible = True
        Else
            butDORVANEXNext.Visible = False
            butDORVANEXPrevious.Visible = False

        End If

        ' Printing.Margins is in hundredths of an inch, so each page margin is 0.1 inch and the
        ' page is portrait.
        Dim m As New Printing.Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = m
        PrintDocument1.DefaultPageSettings.Landscape = False

        ' Language is joined into the SQL as a column name, so it must name an LK column. When
        ' that column is empty for a row, the MySQL IF falls back to CODE_NAME.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," &
                                                   Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        ' Each brand query selects the same column twice and skips or keeps nulls as written.
        FillComboBox(cboGASBrand, BD.QueryView("select distinct P1_BR_NAME,P1_BR_NAME from OUTL where P1_BR_NAME is not null order by P1_BR_NAME"), True, "")
        FillComboBox(cboEX_KANJI_BRAND, BD.QueryView("select Distinct EX_KANJI_BRAND,EX_KANJI_BRAND from OUTL Order by EX_KANJI_BRAND;"), True, "")


        If Language = "Japanese" Then
            TabPage1.Text = "1ページ目"
            TabPage2.Text = "2ページ目"
            TabPage3.Text = "3ページ目"
            TabPage4.Text = "4ページ目"
        End If

        ' In the JPCST model under the Survey app the outlet ID cannot be edited, even on existing
        ' records.
        If Model = "JPCST" And _AppID = Utilities.AppID.Survey Then

            txtOUTL_ID.ReadOnly = True
        End If
        ToolTip1.RemoveAll()
        ToolTip1.Active = True
        ' A new record gets the placeholder ID "NEW". Numerico_EsNumerico is switched off before
        ' that non-numeric text goes into the box.
        If NEW_RECORD Then
            Me.Form_Header.Text = "NEW STORE ATRIBUTES"
            Clear_Form()
            Me.Text = "STORE ATRIBUTES: NEW"

            NEW_RECORD = True
            txtOUTL_ID.Numerico_EsNumerico = False
            txtOUTL_ID.Text = "NEW"
            txtOUTL_ID.ReadOnly = True
        Else
            Me.Form_Header.Text = "STORE ATRIBUTES - " & myOutlID.ToString
            ' myOutlID is joined into the SQL unquoted, so it must be numeric. Rows(0) throws if
            ' no OUTL row has that ID. Fill_Form needs dr to be set here first.
            dt = BD.QueryView("SELECT * from OUTL Where OUTL_ID= " & myOutlID & ";")
            dr = dt.Rows(0)
            Call Fill_Form()

            Set_Error_Mesages()
        End If

        ' A failed translation shows its message in a box and the loop goes on with the next
        ' control.
        For intPageNumber = 0 To TabControl1.TabPages.Count - 1
            For Each ctlPage As Object In TabControl1.TabPages(intPageNumber).Controls
                If TypeName(ctlPage) = "GroupBox" Then
                    Try
                        For Each ctl As Object In ctlPage.Controls
                            ' TypeName gives the exact runtime class name, so subclasses other
                            ' than RadioButtonDORVANEX are not matched.
                            If TypeName(ctl) = "Label" Or
                                TypeName(ctl) = "Button" Or
                                TypeName(ctl) = "CheckBox" Or
                                TypeName(ctl) = "RadioButton" Or
                                TypeName(ctl) = "RadioButtonDORVANEX" Then
                                Try
                                    ctl.Text = Translated_Str(ctl.Text)
                                Catch myerror As Exception
                                    MsgBox(myerror.Message)
                                End Try

                            End If
                            If TypeName(ctl) = "GroupBox" Then
                                For Each ctl_ As Object In ctl.Controls
                                    If TypeName(ctl_) = "Label" Or
                                        TypeName(ctl_) = "Button" Or
                                        TypeName(ctl_) = "CheckBox" Or
                                        TypeName(ctl_) = "RadioButton" Or
                                        TypeName(ctl_) = "RadioButtonDORVANEX" Then
                                        Try
                                            ctl_.Text = Translated_Str(ctl_.Text)
                                        Catch myerror As Exception
                                            MsgBox(myerror.Message)
                                        End Try
                                    End If

                                Next
                            End If

                        Next
                    Finally

                    End Try
                Else
                    If TypeName(ctlPage) = "Label" Or
                    TypeName(ctlPage) = "Button" Or
                    TypeName(ctlPage) = "CheckBox" Or
                    TypeName(ctlPage) = "RadioButton" Or
                     TypeName(ctlPage) = "RadioButtonDORVANEX" Then
                        Try
                            ctlPage.Text = Translated_Str(ctlPage.Text)
                        Catch myerror As Exception
                            MsgBox(myerror.Message)
                        End Try

                    End If

                End If

            Next    '( Controls) 
        Next

        ' On an existing record Fill_Form has already replaced the caption, so the text translated
        ' here is the "Atributes CVS: id / name" string.
        Me.Text = Translated_Str(Me.Text)
        ' Help strings reach only one GroupBox level, unlike the translation pass above. Each help
        ' key is the Tag with every "#" removed, and for RadioButtonDORVANEX it is prefixed with
        ' BCGfield. Labels never get help.
        For intPageNumber = 0 To TabControl1.TabPages.Count - 1
            For Each ctlPage As Object In TabControl1.TabPages(intPageNumber).Controls
                If TypeName(ctlPage) = "GroupBox" Then
                    Try
                        ' Every child of a GroupBox is typed as Control here, unlike the Object
                        ' loops used elsewhere.
                        For Each ctl As Control In ctlPage.Controls
                            If Not ctl Is Nothing Then
                                If Not ctl.Tag Is Nothing Then
                                    If TypeName(ctl) = "RadioButtonDORVANEX" Then
                                        Dim radioButtonDORVANEX As RadioButtonDORVANEX = DirectCast(ctl, RadioButtonDORVANEX)
                                        ' The help key joins BCGfield and the stripped Tag. For
                                        ' example, BCGfield "P1_" with Tag "#BRAND#" gives the key
                                        ' "P1_BRAND".
                                        HelpProvider1.SetHelpString(ctl, Help_Str(radioButtonDORVANEX.BCGfield + radioButtonDORVANEX.Tag.ToString.Replace("#", "")))
                                        HelpProvider1.SetShowHelp(ctl, True)
                                    ElseIf Not TypeName(ctl) = "Label" Then
                                        HelpProvider1.SetHelpString(ctl, Help_Str(ctl.Tag.ToString.Replace("#", "")))
                                        HelpProvider1.SetShowHelp(ctl, True)

                                    End If
                                End If
                            End If

                        Next

                    Finally

                    End Try
                Else
                    If TypeName(ctlPage) = "RadioButtonDORVANEX" Then
                        Dim radioButtonDORVANEX As RadioButtonDORVANEX = DirectCast(ctlPage, RadioButtonDORVANEX)
                        HelpProvider1.SetHelpString(ctlPage, Help_Str(radioButtonDORVANEX.BCGfield + radioButtonDORVANEX.Tag.ToString.Replace("#", "")))
                        HelpProvider1.SetShowHelp(ctlPage, True)
                    ElseIf Not TypeName(ctlPage) = "Label" Then
                        ' Top-level controls without a Tag get no help string.
                        If ctlPage.tag Is Nothing Then

                        Else
                            HelpProvider1.SetHelpString(ctlPage, Help_Str(ctlPage.Tag.ToString.Replace("#", "")))
                            HelpProvider1.SetShowHelp(ctlPage, True)

                        End If

                    End If
                End If

            Next    '( Controls) 
        Next
        ' Change tracking is attached only after filling and translation, once the form has its
        ' values.
        Call AddDirtyEvent(Me)
    End Sub
    Private Sub Fill_Form()

        ' Uses the same depth as the translation pass: page, GroupBox, then one nested GroupBox.
        ' getData is given every control, including GroupBoxes themselves.
        For intPageNumber = 0 To TabControl1.TabPages.Count - 1
            For Each ctlPage As Object In TabControl1.TabPages(intPageNumber).Controls
                If TypeName(ctlPage) = "GroupBox" Then

                    For Each ctl As Object In ctlPage.Controls
                        getData(ctl)
                        If TypeName(ctl) = "GroupBox" Then

                            For Each ctl_ As Object In ctl.Controls
                                getData(ctl_)
                            Next
                        End If
                    Next
                Else
                    getData(ctlPage)
                End If

            Next    '( Controls) 
        Next

        ' cargoUnavez is set only after every control has been given to getData.
        cargoUnavez = True

        ' The caption uses dr, the row loaded in ROForm_Load. ROForm_Load then translates it.
        Me.Text = "Atributes CVS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")

    End Sub

End Class
