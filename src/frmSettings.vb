' A settings dialog that loads preferences into its controls and writes them back on save. Values
' come from My.Settings and, for the JPCST model, from the database SETTINGS table. The owner
' calls INI_ with a status-strip label, which the save handler later writes the chosen language
' into. The Load handler fills the controls through Load_ and then translates their captions.
' Saving writes My.Settings, the shared values OUTL_FILTER, version_RO_FORM and Language, and, for
' a JPCST Analyzer, the SETTINGS table.
Imports Syncfusion.Windows.Forms.Tools

Public Class frmSettings
    ''' <summary>
    ''' Set only by INI_. Btn_Save_Click writes to it, so INI_ has to be called before a save
    ''' reaches that line.
    ''' </summary>
    Private _TXTLanguage As StatusStripLabel

    Public Sub INI_(cboL As StatusStripLabel)
        _TXTLanguage = cboL
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Reset brings My.Settings back to its defaults, and Load_ then shows them. Nothing is
        ' written to disk until Btn_Save_Click calls Save.
        My.Settings.Reset()
        Load_()
    End Sub

    Public Sub Load_()
        NumericUpDown1.Value = My.Settings.Setting_Label_Zoom
        ' For JPCST, MAP_DIR fills TxtFolderMap first. The line that reads LOCAL_PHOTOS_DIR from
        ' My.Settings later replaces it, so only the drive letter keeps its database value.
        If Model = "JPCST" Then
            RadioButton2.Text = "1 Pager"
            ' Only the first row is read. Item 1 is MAP_DIR, item 2 is DRIVE_LETTER, and item 0
            ' goes unused.
            If Field_Exits_in_Table("SETTINGS", "LOCAL_PHOTOS_DIR") Then
                Dim dt1 As DataTable = BD.queryDataTable("Select SETTINGS.LOCAL_PHOTOS_DIR, SETTINGS.MAP_DIR, SETTINGS.DRIVE_LETTER From SETTINGS")
                If dt1.Rows.Count > 0 Then
                    TxtFolderMap.Text = NZ(dt1.Rows(0).Item(1), "")
                    TXT_DRIVE_LETTER.Text = NZ(dt1.Rows(0).Item(2), "")

                End If
            End If
            ' The Survey application hides the map folder label, text box and browse button.
            If _AppID = Utilities.AppID.Survey Then
                Label9.Visible = False
                TxtFolderMap.Visible = False
                Button5.Visible = False
            End If
        End If
        txtIddesde.Text = My.Settings.SettingNewSiteID
        txtIdHasta.Text = My.Settings.SettingNewsiteIdmax
        txtFolder.Text = My.Settings.SettingPermissFolder
        txt_OUTL_FILTER.Text = My.Settings.OUTL_FILTER
        If My.Settings.GET_PHOTOS_WEB_WAY = True Then
            tbFotosWeb.Checked = True
            tbFotosWindows.Checked = False
        Else
            tbFotosWindows.Checked = True
            tbFotosWeb.Checked = False
        End If

        ' Stored language names map to display names. A value that matches none of them leaves
        ' ComboBox1 unchanged.
        If My.Settings.Setting_Language = "English" Then ComboBox1.Text = "English"
        If My.Settings.Setting_Language = "Spanish" Then ComboBox1.Text = "Español"
        If My.Settings.Setting_Language = "Portuguese" Then ComboBox1.Text = "Português"
        If My.Settings.Setting_Language = "Japanese" Then ComboBox1.Text = "日本"

        ' RO_FORM 0 selects RadioButton1, 1 selects RadioButton2, and any other value selects
        ' RadioButton3.
        If My.Settings.RO_FORM = 0 Then
            RadioButton1.Checked = True
        ElseIf My.Settings.RO_FORM = 1 Then
            RadioButton2.Checked = True
        Else
            RadioButton3.Checked = True
        End If

        TxtFolderMap.Text = My.Settings.LOCAL_PHOTOS_DIR
        Ckbx_LoadOUTLatStart.Checked = My.Settings.LOAD_OUTL_atSTART
        ckbx_showClosedSites.Checked = My.Settings.ShowClosedOUTL

        ' Loading also writes to the database, whatever the model, when the column exists.
        ' Non-empty values are stored with single quotes doubled, so O'Neil becomes O''Neil. The
        ' UPDATE has no WHERE clause, so it touches every row.
        If Field_Exits_in_Table("SETTINGS", "LOCAL_PHOTOS_DIR") Then
            If TxtFolderMap.Text <> "" Then
                BD.QueryUpdate("Update SETTINGS Set MAP_DIR='" & TxtFolderMap.Text.Replace("'", "''") & "';")
            End If

            If TXT_DRIVE_LETTER.Text <> "" Then
                BD.QueryUpdate("Update SETTINGS Set DRIVE_LETTER='" & TXT_DRIVE_LETTER.Text.Replace("'", "''") & "';")
            End If
        End If

    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles btn_Save.Click
        My.Settings.Setting_Label_Zoom = NumericUpDown1.Value
        My.Settings.ShowClosedOUTL = ckbx_showClosedSites.Checked
        ' For now this holds the display text. The checks below swap it for the stored name, and
        ' text that matches none of them is kept as is.
        My.Settings.Setting_Language = ComboBox1.Text

        ' An empty or blank folder stops the save. The zoom, closed-sites and language values set
        ' above stay in memory but are not saved to disk.
        If txtFolder.Text.Trim.Length = 0 Then
            MsgBox("Please select a default public folder, Settings were not saved..")
            Exit Sub
        Else
            My.Settings.SettingPermissFolder = txtFolder.Text
            If txt_OUTL_FILTER.Text.Trim.Length > 0 Then
                My.Settings.OUTL_FILTER = txt_OUTL_FILTER.Text
                ' The in-memory filter is updated together with the saved setting.
                OUTL_FILTER = txt_OUTL_FILTER.Text()
            Else
                My.Settings.OUTL_FILTER = ""
                OUTL_FILTER = ""
            End If

            If ComboBox1.Text = "English" Then My.Settings.Setting_Language = "English"
            If ComboBox1.Text = "Español" Then My.Settings.Setting_Language = "Spanish"
            If ComboBox1.Text = "Português" Then My.Settings.Setting_Language = "Portuguese"
            If ComboBox1.Text = "日本" Then My.Settings.Setting_Language = "Japanese"

            ' The status label shows the display name, such as Español, not the stored one.
            _TXTLanguage.Text = ComboBox1.Text

            ' RO_FORM is stored as a string and mirrored in version_RO_FORM, using the same 0/1/2
            ' mapping as Load_.
            If RadioButton2.Checked = True Then
                My.Settings.RO_FORM = "1"
                version_RO_FORM = 1
            ElseIf RadioButton1.Checked = True Then
                My.Settings.RO_FORM = "0"
                version_RO_FORM = 0
            Else
                My.Settings.RO_FORM = "2"
                version_RO_FORM = 2
            End If

            My.Settings.SettingNewSiteID = txtIddesde.Text
            My.Settings.SettingNewsiteIdmax = txtIdHasta.Text
            ' Language picks up the stored name, such as Spanish, after the mapping above.
            Language = My.Settings.Setting_Language
            My.Settings.LOCAL_PHOTOS_DIR = TxtFolderMap.Text
            My.Settings.GET_PHOTOS_WEB_WAY = tbFotosWeb.Checked
            My.Settings.LOAD_OUTL_atSTART = Ckbx_LoadOUTLatStart.Checked
            My.Settings.Save()

            If Model = "JPCST" And _AppID = Utilities.AppID.Analyzer Then
                If TxtFolderMap.Text <> "" Then
                    ' Here MAP_DIR is written as a double-quoted literal with inner double quotes
                    ' doubled, so a"b becomes "a""b". Load_ writes the same column with single
                    ' quotes.
                    BD.QueryUpdate("Update SETTINGS SET MAP_DIR=""" & TxtFolderMap.Text.Replace("""", """""") & """;")
                End If

                If TXT_DRIVE_LETTER.Text <> "" Then
                    BD.QueryUpdate("Update SETTINGS SET DRIVE_LETTER='" & TXT_DRIVE_LETTER.Text.Replace("'", "''") & "';")
                End If
            End If

            ' The form closes only after a save that succeeds.
            Me.Close()
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key value 112 is F1, which opens the help index at the PREFERENCES keyword.
        If e.KeyValue = 112 Then
            Help.ShowHelp(Me, Utilities.HelpFile, HelpNavigator.KeywordIndex, "PREFERENCES")
        End If
    End Sub

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown handler see F1 even when a child control has focus.
        Me.KeyPreview = True
        Load_()
        ' Captions are translated for top-level controls and for controls directly inside a
        ' GroupBox only. Deeper nesting and radio buttons are skipped. Each failed translation
        ' shows its message and the loop goes on.
        For Each c In Me.Controls
            If TypeName(c) = "GroupBox" Then
                For Each o In c.Controls
                    If TypeName(o) = "Label" Or TypeName(o) = "Button" Or TypeName(o) = "CheckBox" Then
                        Try
                            o.Text = Utilities.Translated_Str(o.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            Else
                If TypeName(c) = "Label" Or TypeName(c) = "Button" Or TypeName(c) = "CheckBox" Then
                    Try
                        c.Text = Utilities.Translated_Str(c.Text)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If
        Next

        Me.Text = Utilities.Translated_Str(Me.Text)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            Dim FolderBrowserDialog1 As New FolderBrowserDialog()
            With FolderBrowserDialog1
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "c:\"
                .Description = "Select the default public directory"

                If .ShowDialog() = DialogResult.OK Then
                    txtFolder.Text = .SelectedPath
                    ' Adds a trailing backslash, so C:\Data becomes C:\Data\, while a drive root
                    ' like D:\ is kept. Any exception sets the folder to C:\.
                    If .SelectedPath.Substring(.SelectedPath.Length - 1, 1) <> "\" Then
                        txtFolder.Text = .SelectedPath & "\"
                    Else
                        txtFolder.Text = .SelectedPath
                    End If
                End If
            End With
        Catch ex As Exception
            txtFolder.Text = "C:\"
        End Try

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Dim FolderBrowserDialog1 As New FolderBrowserDialog()
            With FolderBrowserDialog1
                .RootFolder = Environment.SpecialFolder.Desktop
                .SelectedPath = "c:\"
                .Description = "Select the defualt public directory"

                If .ShowDialog() = DialogResult.OK Then
                    TxtFolderMap.Text = .SelectedPath
                    ' Same selection and trailing-backslash rule as the public folder button, but
                    ' it fills the map folder. Any exception sets it to C:\.
                    If .SelectedPath.Substring(.SelectedPath.Length - 1, 1) <> "\" Then
                        TxtFolderMap.Text = .SelectedPath & "\"
                    Else
                        TxtFolderMap.Text = .SelectedPath
                    End If
                End If
            End With
        Catch ex As Exception
            TxtFolderMap.Text = "C:\"
        End Try
    End Sub
End Class
