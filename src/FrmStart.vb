' Runs the login window that opens the main form. A login is first checked for a user ID, or for a
' product and model when the user must pick one, and then passed to DORVANEX_MAINFORM_2020 through
' SetDORVANEXUserID. Login1 is the single entry for every attempt. In offline local mode it
' creates USER_PREFERENCES and LOGGED; online it checks APP_VERSION for a newer release. It counts
' attempts and then calls ini_Login or ini_Model, depending on whether the model combos are
' showing. The radio buttons, the local-server box and the login text all switch the database
' target through the shared BD.gServer, Is_Offline_mode, ChangeBD and BD.INI1.
Imports ZALLALIA.Utilities


Public Class FrmStart
    ''' <summary>
    ''' Shared by both login stages: autentificar1 checks the credentials, autentificarModel checks
    ''' the chosen model, and the getModels calls fill the combos.
    ''' </summary>
    Dim ctrSes As New ctlUsers
    ''' <summary>
    ''' Counts Login1 attempts that get past the update check. It only goes back to 0 when the main
    ''' form closes during a market switch.
    ''' </summary>
    Dim count As Integer = 0
    ''' <summary>
    ''' True while a login text has forced local mode. The four fields below hold the mode that was
    ''' in place before, so it can be put back.
    ''' </summary>
    Dim loginForcedLocal As Boolean = False
    Dim radio1BeforeForce As Boolean
    Dim radio2BeforeForce As Boolean
    Dim serverBeforeForce As Integer
    Dim offlineBeforeForce As Boolean

    ''' <summary>
    ''' Puts the app into the JP survey setup. It points the connection at DORVANEX_USERS with the
    ''' default settings, then saves the language, RO_FORM and the first-load script flag so they
    ''' hold for later sessions.
    ''' </summary>
    Public Sub doIniJP1()

        app_for_JPsurvey = True
        ChangeBD("DORVANEX_USERS", My.Settings.DefaultBDsource, My.Settings.DefaultBDUID, My.Settings.DefaultBDpwd, My.Settings.DefaultBDport)

        My.Settings.Setting_Language = "Japanese"
        My.Settings.RO_FORM = 2
        My.Settings.First_Ini_load_Script = 0
        My.Settings.Save()
    End Sub


    Private Sub FrmInicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            If My.Computer.Name = "DEV-WORKSTATION" Then
                txtLogin.Text = "devuser"
                txtPassword.Text = "<DEV_PASSWORD>"
            End If
            Me.Text &= " " & String.Format("Version {0}", My.Application.Info.Version.ToString)
            Language = My.Settings.Setting_Language

            ' Initialises the connection for the current BD.gServer before the first attempt.
            BD.INI1()

            ' Lets the form's KeyDown see keys while a text box has focus, which the F1 help
            ' handler needs. If BD.INI1 throws, this line is skipped.
            Me.KeyPreview = True


        Catch ex As Exception
            MsgBox(" Form Startup: " & ex.Message)
        End Try
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' 112 is the key code of F1; it opens the help index at the LOG_IN keyword.
        If e.KeyValue = 112 Then
            Help.ShowHelp(Me, HelpFile, HelpNavigator.KeywordIndex, "LOG_IN")
        End If
    End Sub
    ''' <summary>
    ''' First stage of login. Both fields must be filled. A positive result from autentificar1 is a
    ''' user ID and opens the main form. A result of 0 switches this window to product and model
    ''' selection, so the next Login1 call goes to ini_Model. Any other value shows an error.
    ''' </summary>
    Public Sub ini_Login()
        If txtLogin.Text <> "" And txtPassword.Text <> "" Then
            Dim ID_Logged As Integer = ctrSes.autentificar1(txtLogin.Text, txtPassword.Text)
            If ID_Logged > 0 Then 'Login aprobado
                Dim nombre As String = ""
                EntroDORVANEX = True
                ' Hides the window instead of closing it, because the main form is shown modally
                ' over this form's lifetime.
                Hide()
                'Saco al Formulario de Login y entonces Abro la pantalla principal y le doy permisos por modulo:
                Dim frmP As New DORVANEX_MAINFORM_2020
                ' The ID and the local-server choice together decide the main form's permissions
                ' and data source.
                frmP.SetDORVANEXUserID(ID_Logged, chbLocalServer.Checked) 'asignamos permisos para cada item.
                frmP.ShowDialog()
                ' Under Mono an error no handler catches ends in Application.Exit, which disposes this form (My.Application's main form)
                ' inside the ShowDialog: the application's loop then waits for a quit sent to the lost window, so it lets the form go and ends.
                If IsDisposed Then My.Application.ApplicationContext.MainForm = Nothing : My.Application.ApplicationContext.ExitThread()
                Me.Close()
                ' Walks the open forms from the end, because each Close removes the form from
                ' OpenForms and would shift the indexes of a forward loop.
                For i = My.Application.OpenForms.Count - 1 To 0 Step -1
                    My.Application.OpenForms(i).Close()
                Next

            ElseIf ID_Logged = 0 Then 'Debe de elegir un modelo.
                ' Swaps the credential fields for the product and model combos. From here on,
                ' Login1 sees cboModels.Visible and routes to ini_Model.
                lblLogin.Visible = False
                lblPassword.Visible = False
                txtLogin.Visible = False
                txtPassword.Visible = False
                cboModels.Visible = True
                cboProducts.Visible = True
                lblModel.Visible = True

                FillComboBox(cboProducts, ctrSes.getOnlyModels(), False, "")

                ' Falls back to product 1 when no product was ever saved.
                If My.Settings.LAST_APP_OPEN Is Nothing Then
                    My.Settings.LAST_APP_OPEN = 1
                End If
                ' When the value changes, setting it raises cboProducts_SelectedValueChanged,
                ' which already refills cboModels. The explicit fill below covers the case where
                ' the value stays the same.
                cboProducts.SelectedValue = My.Settings.LAST_APP_OPEN
                _AppID = CInt(cboProducts.SelectedValue)

                ' Models are looked up by the login text and the selected product.
                FillComboBox(cboModels, ctrSes.getModelsbyModelID(txtLogin.Text, CInt(cboProducts.SelectedValue)), False, "")
                cboModels.SelectedValue = My.Settings.LAST_MODEL_OPEN

                Text = "Select Model"
            Else
                MsgBox("Error at login")
            End If
        Else
            MsgBox("Must enter all fields")
        End If
    End Sub
    ''' <summary>
    ''' Second stage of login, with the chosen model's value checked by autentificarModel. A
    ''' positive result opens the main form the same way ini_Login does. Errors from the main form
    ''' are shown in a message rather than ending the app.
    ''' </summary>
    Public Sub ini_Model()

        If cboModels.Text <> "" Then
            Dim ID_Model As Integer = ctrSes.autentificarModel(cboModels.SelectedValue)
            If ID_Model > 0 Then 'Login aprobado
                Dim nombre As String = ""
                EntroDORVANEX = True
                Hide()
                Try

                    Dim frmP As New DORVANEX_MAINFORM_2020
                    frmP.SetDORVANEXUserID(ID_Model, chbLocalServer.Checked)
                    frmP.ShowDialog()

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                ' When swtiching_markets is True after the main form closes, this window comes
                ' back with a fresh attempt count and connection, instead of the app ending.
                If swtiching_markets Then
                    count = 0
                    BD.INI1()

                    Me.Show()
                    swtiching_markets = False
                Else
                    If IsDisposed Then My.Application.ApplicationContext.MainForm = Nothing : My.Application.ApplicationContext.ExitThread() ' as in ini_Login
                    Me.Close()
                    For i = My.Application.OpenForms.Count - 1 To 0 Step -1
                        My.Application.OpenForms(i).Close()
                    Next
                End If

            Else
                MsgBox("Error at login")

            End If
        Else
            MsgBox("Must enter all fields")
        End If


    End Sub

    ''' <summary>
    ''' Besides the attempt, locks the server choice controls and saves the selected product and
    ''' model, which ini_Login reads back. The Enter key handlers call Login1 without doing these
    ''' steps.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles ButtonIngresar.Click
        Login1()
        chbLocalServer.Enabled = False
        butconfig.Enabled = False
        RadioButton1.Enabled = False
        RadioButton2.Enabled = False

        My.Settings.LAST_APP_OPEN = cboProducts.SelectedValue
        My.Settings.LAST_MODEL_OPEN = cboModels.SelectedValue
        My.Settings.Save()


    End Sub
    Sub Login1()
        ' Offline local mode skips the version check and makes sure both local tables exist.
        If BD.gServer = 2 And Is_Offline_mode Then 'Offline mode
            ' When the probe on USER_PREFERENCES returns 0, the table is created with MySQL
            ' syntax. The same is done for LOGGED below.
            If BD.ConsultWithOutAlerts("select * from USER_PREFERENCES LIMIT 1") = 0 Then


                Dim str_tab = "CREATE TABLE `USER_PREFERENCES` ( " &
                    "	`USER_ID` INT(11) NOT NULL, " &
                    "	`SettingPermissFolder` VARCHAR(250) NULL DEFAULT NULL, " &
                    "	`Last_Lon` DOUBLE NULL DEFAULT NULL, " &
                    "	`Last_Lat` DOUBLE NULL DEFAULT NULL, " &
                    "	`Last_Zoom` INT(11) NULL DEFAULT NULL, " &
                    "	`Setting_Language` VARCHAR(250) NULL DEFAULT NULL, " &
                    "	`RO_FORM` VARCHAR(250) NULL DEFAULT NULL, " &
                    "	`Last_Session_Zoom` VARCHAR(250) NULL DEFAULT NULL, " &
                    "	`Setting_cluster_Zoom` VARCHAR(250) NULL DEFAULT NULL, " &
                    "	`Last_Session_Maptype` VARCHAR(250) NULL DEFAULT NULL, " &
                    "	`Setting_Find_Address` VARCHAR(250) NULL DEFAULT NULL, " &
                    "	`TA_Distance` DOUBLE NULL DEFAULT NULL, " &
                    "	`TA_COLOR` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`TA_Format` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`TA_UNIT` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`TA_Source` INT(11) NULL DEFAULT NULL, " &
                    "	`TA_Transparency` INT(11) NULL DEFAULT NULL, " &
                    "	`Setting_Label_Zoom` INT(11) NULL DEFAULT NULL, " &
                    "	`First_Ini_load_Script` INT(11) NULL DEFAULT NULL, " &
                    "	`SettingNewSiteID` INT(11) NULL DEFAULT NULL, " &
                    "	`SettingNewsiteIdmax` INT(11) NULL DEFAULT NULL, " &
                    "	`DemogOnMseOver` INT(11) NULL DEFAULT NULL, " &
                    "	`Demog_1` INT(11) NULL DEFAULT NULL, " &
                    "	`Demog_2` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`Demog_3` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`Demog_4` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`DemogStacked` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`TrafficStacked` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`ShowClosedOUTL` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`ATCF` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`OUTL_FILTER` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`LOAD_OUTL_atSTART` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`TA_SUMMARY_RPT` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`TA_REVIEW_RPT` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`GET_PHOTOS_WEB_WAY` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`LOCAL_PHOTOS_DIR` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`LAST_MODEL_OPEN` INT(11) NULL DEFAULT NULL, " &
                    "	`LAST_APP_OPEN` VARCHAR(50) NULL DEFAULT NULL, " &
                    "	`SettingTrafficGasolina` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`SettingTrafficDSL` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`SettingTrafficGNV` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	`SettingTrafficPrevious` SMALLINT(6) NULL DEFAULT NULL, " &
                    "	PRIMARY KEY (`USER_ID`) " &
                    "	) " &
                    "	COLLATE='utf8_general_ci' " &
                    "	ENGINE=InnoDB; "

                BD.ConsultWithOutAlerts(str_tab)

            End If

            If BD.ConsultWithOutAlerts("select * from LOGGED  LIMIT 1") = 0 Then


                Dim str_tab = "CREATE TABLE `LOGGED` (" &
                            "			`ID` INT(11) NOT NULL AUTO_INCREMENT," &
                            "			`UserID` INT(11) NULL DEFAULT '0'," &
                            "			`ModelID` INT(11) NULL DEFAULT '0'," &
                            "			`AppID` INT(11) NULL DEFAULT '0'," &
                            "			`Fecha` DATETIME NULL DEFAULT NULL," &
                            "			`Version` VARCHAR(50) NULL DEFAULT NULL," &
                            "			`IP` VARCHAR(50) NULL DEFAULT NULL," &
                            "			`Computer` VARCHAR(50) NULL DEFAULT NULL," &
                            "			`FechaSalida` DATETIME NULL DEFAULT NULL," &
                            "			PRIMARY KEY (`ID`)" &
                            "			)" &
                            "			COLLATE='utf8_general_ci'" &
                            "			ENGINE=InnoDB" &
                            "			AUTO_INCREMENT=1;" &
                            "		"

                BD.ConsultWithOutAlerts(str_tab)

            End If

        Else
            ' Reads the published version from the first row of APP_VERSION, so that row must
            ' exist for Rows(0) to work.
            Dim dt_up As DataTable = BD.QueryView("select * from APP_VERSION where NAME like 'ANALYZER2015'")
            Dim Must_Update As Boolean = False
            If dt_up.Rows(0).Item("V1") > My.Application.Info.Version.Major Then
                Must_Update = True

            End If
            If dt_up.Rows(0).Item("V1") >= My.Application.Info.Version.Major And dt_up.Rows(0).Item("V2") > My.Application.Info.Version.Minor Then
                Must_Update = True

            End If
            If dt_up.Rows(0).Item("V1") >= My.Application.Info.Version.Major And dt_up.Rows(0).Item("V2") >= My.Application.Info.Version.Minor And dt_up.Rows(0).Item("V3") > My.Application.Info.Version.Build Then
                Must_Update = True

            End If
            If dt_up.Rows(0).Item("V1") >= My.Application.Info.Version.Major And dt_up.Rows(0).Item("V2") >= My.Application.Info.Version.Minor And dt_up.Rows(0).Item("V3") >= My.Application.Info.Version.Build And dt_up.Rows(0).Item("V4") > My.Application.Info.Version.MinorRevision Then
                Must_Update = True

            End If

            If Must_Update Then
                ' The default button is No, so pressing Enter skips the update.
                Dim update As MsgBoxResult = MsgBox("There is a new Version of DORVANEX Analyzer, you can proceed to download it if you have permissions or please comunicate it with your admin)", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, " NEW Version AVAILABLE ")

                If update = MsgBoxResult.Yes Then

                    Dim copyToPath As String = ""
                    ' If the folder dialog is cancelled, copyToPath stays "" and the download is
                    ' still started.
                    If dlgFolderBrowse.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
                        copyToPath = dlgFolderBrowse.SelectedPath
                    End If
                    Dim frm As New frmDownloadWeb()

                    frm.Show()
                    frm.downloadIT(dt_up.Rows(0).Item("LOCATION"), copyToPath)
                    ' The login window closes once the download form is open, and no login attempt
                    ' is made.
                    Me.Close()
                    Exit Sub
                End If
            End If

        End If
        ' In the credential stage with the local-server box checked, checking RadioButton2
        ' switches to local mode through radioButtons_CheckedChanged before the JP setup runs.
        If cboModels.Visible = False Then
            If chbLocalServer.Checked Then
                RadioButton2.Checked = True
                doIniJP1()
            End If

        End If

        ' Reaching this point counts as one attempt. The first five calls go on, and the sixth
        ' brings count to 6 and closes the window.
        count += 1
        If count > 5 Then
            MsgBox("You have exceded the amounts of valid attempts...")
            Me.Close()
            Exit Sub
        End If
        Panel1.Visible = True
        If cboModels.Visible = False Then
            ini_Login()
        Else
            ini_Model()
        End If

    End Sub


    ''' <summary>
    ''' Closes the window and then clears EntroDORVANEX.
    ''' </summary>
    Private Sub ButtonCancelar_Click(sender As Object, e As EventArgs) Handles ButtonCancelar.Click
        Me.Close()
        Utilities.EntroDORVANEX = False
    End Sub

    Private Sub TBLogin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLogin.KeyPress
        Dim ascii As Short

        ascii = Asc(e.KeyChar)
        ' Character 13 is Enter. It starts an attempt, the same as the login button but without
        ' its control locking and settings save.
        If ascii = 13 Then

            Login1() 'Al presionar ENTER, Ingresa al Sistema
        End If
    End Sub
    Private Sub TBPassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPassword.KeyPress
        Dim ascii As Short

        ascii = Asc(e.KeyChar)
        If ascii = 13 Then

            Login1() 'Al presionar ENTER, Ingresa al Sistema
        End If
    End Sub

    ''' <summary>
    ''' Shows the server configuration button only while the box is checked. The connection is
    ''' repointed to DORVANEX_USERS whether the box was checked or cleared.
    ''' </summary>
    Private Sub chbJapan_CheckedChanged(sender As Object, e As EventArgs) Handles chbLocalServer.CheckedChanged
        butconfig.Visible = chbLocalServer.Checked
        ChangeBD("DORVANEX_USERS", My.Settings.DefaultBDsource, My.Settings.DefaultBDUID, My.Settings.DefaultBDpwd, My.Settings.DefaultBDport)

    End Sub

    Private Sub butconfig_Click_1(sender As Object, e As EventArgs) Handles butconfig.Click
        Dim frm As New frmConfigServer

        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' While the combo is being bound, SelectedValue can be the DataRowView itself, which CInt
    ''' cannot convert, so that event is ignored.
    ''' </summary>
    Private Sub cboProducts_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboProducts.SelectedValueChanged
        If TypeOf cboProducts.SelectedValue Is DataRowView Then
            Return
        End If
        _AppID = CInt(cboProducts.SelectedValue)
        FillComboBox(cboModels, ctrSes.getModelsbyModelID(txtLogin.Text, CInt(cboProducts.SelectedValue)), False, "")
    End Sub


    ''' <summary>
    ''' Shows the on-screen keyboard with the box's current text. The edited text is copied back
    ''' only on OK. The dialog is disposed afterwards and focus goes back to the box.
    ''' </summary>
    Private Sub txtTecladoMouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        Dim cajaTexto As TextBox = DirectCast(sender, TextBox)
        Dim frmTeclado As New frmTeclado
        frmTeclado.txtCodigo.Text = cajaTexto.Text
        If frmTeclado.ShowDialog() = DialogResult.OK Then
            cajaTexto.Text = frmTeclado._Observaciones
        End If
        frmTeclado.Dispose()
        cajaTexto.Focus()
    End Sub
    Private Sub txtLogin_Click(sender As Object, e As EventArgs) Handles txtLogin.Click
        ' The on-screen keyboard only opens when the tablet box is checked.
        If ChkBx_Istablet.Checked = True Then Call txtTecladoMouseClick(sender, e)
    End Sub

    Private Sub txtPassword_Click(sender As Object, e As EventArgs) Handles txtPassword.Click
        If ChkBx_Istablet.Checked = True Then Call txtTecladoMouseClick(sender, e)
    End Sub


    ''' <summary>
    ''' Fires for the button that was cleared as well as the one that was checked. With neither
    ''' button checked, it changes nothing.
    ''' </summary>
    Private Sub radioButtons_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        If RadioButton1.Checked Then
            BD.gServer = 1 '1: Web-Mysql / 2: Local
            Is_Offline_mode = False
            BD.INI1()
        ElseIf RadioButton2.Checked Then
            BD.gServer = 2 '1: Web-Mysql / 2: Local
            Is_Offline_mode = True


            ChangeBD("DORVANEX_USERS", My.Settings.DefaultBDsource, My.Settings.DefaultBDUID, My.Settings.DefaultBDpwd, My.Settings.DefaultBDport)


        End If
    End Sub

    ''' <summary>
    ''' Runs on every change of the login text. The two listed logins force local mode.
    ''' </summary>
    Private Sub TextChanged_Leave(sender As Object, e As EventArgs) Handles txtLogin.TextChanged
        If txtLogin.Text <> "" Then
            If txtLogin.Text = "fieldtab1" Or txtLogin.Text = "user" Then
                ' Takes a snapshot only on the first matching change, so extra keystrokes that
                ' still match do not overwrite the saved mode with the forced one.
                If Not loginForcedLocal Then
                    radio1BeforeForce = RadioButton1.Checked
                    radio2BeforeForce = RadioButton2.Checked
                    serverBeforeForce = BD.gServer
                    offlineBeforeForce = Is_Offline_mode
                    loginForcedLocal = True
                End If
                ' Setting the radio button raises radioButtons_CheckedChanged only if it was not
                ' already checked. The lines below set local mode directly so both cases end the
                ' same.
                RadioButton2.Checked = True
                BD.gServer = 2 '1: Web-Mysql / 2: Local
                Is_Offline_mode = True


                ChangeBD("DORVANEX_USERS", My.Settings.DefaultBDsource, My.Settings.DefaultBDUID, My.Settings.DefaultBDpwd, My.Settings.DefaultBDport)
                Return
            End If
        End If
        ' Once the text no longer matches, the mode in place before the match comes back.
        If loginForcedLocal Then
            loginForcedLocal = False
            ' Re-checking RadioButton1 goes back online through radioButtons_CheckedChanged. When
            ' neither button was checked before, the saved server and offline flag are put back by
            ' hand and the matching connection is set up. When RadioButton2 was already checked
            ' before, local mode stays.
            If radio1BeforeForce Then
                RadioButton1.Checked = True
            ElseIf Not radio2BeforeForce Then
                RadioButton2.Checked = False
                BD.gServer = serverBeforeForce
                Is_Offline_mode = offlineBeforeForce
                If BD.gServer = 2 Then
                    ChangeBD("DORVANEX_USERS", My.Settings.DefaultBDsource, My.Settings.DefaultBDUID, My.Settings.DefaultBDpwd, My.Settings.DefaultBDport)
                Else
                    BD.INI1()
                End If
            End If
        End If
    End Sub

End Class
