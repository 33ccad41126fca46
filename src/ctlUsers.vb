' Authenticates a user through a user object held in one field, then copies the resulting identity
' into shared Utilities properties, loads or seeds that user's preferences, and switches the BD
' connection to the user's database. Both login paths, by credentials and by model, run
' validation, then LoadPreferences, then BD.ChangeBD in that order. LoadPreferences copies a
' USER_PREFERENCES row into My.Settings, or inserts a bare row and fills it from the current local
' settings through savePreferencies. The other functions pass through to the same clsUsu instance,
' so its login and user fields carry state from one call to the next.
Imports MySql.Data.MySqlClient

Public Class ctlUsers
    ''' <summary>
    ''' One user object shared by every method; its _Login is set by autentificar1 and
    ''' getModelsbyModelID, and getNombreUser and autentificarModelByModelID read whatever values it
    ''' holds at the time of the call.
    ''' </summary>
    Dim clsUsu As ZALLALIA.clsUSERS = New ZALLALIA.clsUSERS()
    ''' <summary>
    ''' Returns the user ID when validate gives a positive result, 0 when it gives 0, and -1 for any
    ''' negative result. The password, user ID, type, name and territory are written into Utilities
    ''' before the result is checked, so a failed attempt overwrites them too.
    ''' </summary>
    Public Function autentificar1(ByVal login As String, ByVal pass As String) As Integer ' autentificar para login en app (crear data local)
        clsUsu._Login = login
        clsUsu._Contrasena = pass
        Utilities.ApplicationUserPassword = pass
        Dim existe = clsUsu.validate(Utilities._AppID)

        Utilities.ApplicationUserID = clsUsu._UserID
        Utilities.ApplicationUserTypeID = clsUsu._TypeUserID
        Utilities.ApplicationUserName = clsUsu._Name
        Utilities.ApplicationUserTerritory = clsUsu._OUTL_ID
        If existe > 0 Then
            'validacion
            Utilities.ApplicationEmpresaUser = clsUsu.empresa.ToUpper

            ' Preferences are read before ChangeBD runs, so the USER_PREFERENCES query goes to the
            ' connection active at login time rather than to the user's own database.
            Me.LoadPreferences(Utilities.ApplicationUserID)    'si no esta en ceros el login exitoso entonces
            ' When app_for_JPsurvey is set, only the database name comes from the user record;
            ' host, user, password and port come from the application's default settings.
            If Utilities.app_for_JPsurvey = True Then
                ' change bd on running
                BD.ChangeBD(clsUsu.database, My.Settings.DefaultBDsource, My.Settings.DefaultBDUID, My.Settings.DefaultBDpwd, My.Settings.DefaultBDport)
            Else
                BD.ChangeBD(clsUsu.database, clsUsu.SOURCE, clsUsu.UID, clsUsu.PWD, clsUsu.PORT)
            End If


            Utilities.ApplicationUserTypeID = clsUsu._TypeUserID
            Utilities.ApplicationUserID = clsUsu._UserID

            Return clsUsu._UserID
        ElseIf existe = 0 Then
            ' A result of 0 still records the upper-cased company name; empresa must not be
            ' Nothing here or ToUpper throws.
            Utilities.ApplicationEmpresaUser = clsUsu.empresa.ToUpper
            Return 0
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Validates ModelID against the current clsUsu state, without setting a login first, and maps
    ''' any result of 0 or below to 0.
    ''' </summary>
    Public Function autentificarModel(ByVal ModelID As Integer) As Integer ' solo me retorna el userID, para el entorno Modelid ya se esta validando por la funcion
        Dim existe = clsUsu.validateModel(ModelID)
        ' On success a LOGGED row is inserted with user, app, model, timestamp, application
        ' version, IP and machine name, and Utilities.LoggedId becomes the largest LOGGED id for
        ' this user and computer name, which is the new row as long as it is the latest for that
        ' pair.
        If existe > 0 Then
            'validacion
            Utilities.ApplicationEmpresaUser = clsUsu.empresa.ToUpper

            'grabo el logueo en la tabla
            BD.ConsultWithOutAlerts("insert into LOGGED(UserID,appID,ModelID,Fecha,Version,IP, Computer) values (" & clsUsu._UserID & "," & Utilities._AppID & "," & ModelID & ",'" & Utilities.AssembleDateTime(Now) & "','" & My.Application.Info.Version.ToString & "','" & clsUsu.GetIpAddress & "','" & My.Computer.Name & "')")

            'capturo el id,
            Utilities.LoggedId = BD.QueryView("select max(id) from LOGGED where UserID=" & clsUsu._UserID & " and Computer='" & SqlText(My.Computer.Name) & "'").Rows(0)(0)

            Me.LoadPreferences(clsUsu._UserID)    'si no esta en ceros el login exitoso entonces

            ' Same database selection as in autentificar1: the default settings supply everything
            ' except the database name when app_for_JPsurvey is set.
            If Utilities.app_for_JPsurvey = True Then
                ' change bd on running
                BD.ChangeBD(clsUsu.database, My.Settings.DefaultBDsource, My.Settings.DefaultBDUID, My.Settings.DefaultBDpwd, My.Settings.DefaultBDport)
            Else
                BD.ChangeBD(clsUsu.database, clsUsu.SOURCE, clsUsu.UID, clsUsu.PWD, clsUsu.PORT)
            End If


            ' Unlike autentificar1, name and territory are written to Utilities only when
            ' validation succeeds.
            Utilities.ApplicationUserTypeID = clsUsu._TypeUserID
            Utilities.ApplicationUserID = clsUsu._UserID
            Utilities.ApplicationUserName = clsUsu._Name
            Utilities.ApplicationUserTerritory = clsUsu._OUTL_ID
            Return clsUsu._UserID
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Reads only the first USER_PREFERENCES row for userID. Each column is assigned straight into
    ''' the matching My.Settings property, so a NULL column or a value that does not convert to the
    ''' setting's type raises an exception before Save runs.
    ''' </summary>
    Public Sub LoadPreferences(ByVal userID As Integer)
        Dim Preferences As DataTable = BD.QueryView("select * from USER_PREFERENCES where User_id=" & userID)
        If Preferences.Rows.Count > 0 Then
            My.Settings.SettingPermissFolder = Preferences.Rows(0)("SettingPermissFolder")
            My.Settings.Last_Lon = Preferences.Rows(0)("Last_Lon")
            My.Settings.Last_Lat = Preferences.Rows(0)("Last_Lat")
            My.Settings.Setting_Language = Preferences.Rows(0)("Setting_Language")
            My.Settings.RO_FORM = Preferences.Rows(0)("RO_FORM")
            My.Settings.Last_Session_Zoom = Preferences.Rows(0)("Last_Session_Zoom")
            My.Settings.Last_Session_Zoom = Preferences.Rows(0)("Last_Session_Zoom")
            My.Settings.Setting_cluster_Zoom = Preferences.Rows(0)("Setting_cluster_Zoom")
            My.Settings.Last_Session_Maptype = Preferences.Rows(0)("Last_Session_Maptype")
            My.Settings.TA_Distance = Preferences.Rows(0)("TA_Distance")
            My.Settings.TA_Format = Preferences.Rows(0)("TA_Format")
            My.Settings.TA_UNIT = Preferences.Rows(0)("TA_UNIT")
            My.Settings.TA_Source = Preferences.Rows(0)("TA_Source")
            My.Settings.TA_Transparency = Preferences.Rows(0)("TA_Transparency")
            My.Settings.Setting_Label_Zoom = Preferences.Rows(0)("Setting_Label_Zoom")
            My.Settings.First_Ini_load_Script = Preferences.Rows(0)("First_Ini_load_Script")
            My.Settings.SettingNewSiteID = Preferences.Rows(0)("SettingNewSiteID")
            My.Settings.SettingNewsiteIdmax = Preferences.Rows(0)("SettingNewsiteIdmax")
            My.Settings.DemogOnMseOver = Preferences.Rows(0)("DemogOnMseOver")
            My.Settings.Demog_1 = Preferences.Rows(0)("Demog_1")
            My.Settings.Demog_2 = Preferences.Rows(0)("Demog_2")
            My.Settings.Demog_3 = Preferences.Rows(0)("Demog_3")
            My.Settings.Demog_4 = Preferences.Rows(0)("Demog_4")
            My.Settings.DemogStacked = Preferences.Rows(0)("DemogStacked")
            My.Settings.TrafficStacked = Preferences.Rows(0)("TrafficStacked")
            My.Settings.ShowClosedOUTL = Preferences.Rows(0)("ShowClosedOUTL")
            My.Settings.ATCF = Preferences.Rows(0)("ATCF")
            My.Settings.OUTL_FILTER = Preferences.Rows(0)("OUTL_FILTER")
            My.Settings.LOAD_OUTL_atSTART = Preferences.Rows(0)("LOAD_OUTL_atSTART")
            My.Settings.TA_SUMMARY_RPT = Preferences.Rows(0)("TA_SUMMARY_RPT")
            My.Settings.TA_REVIEW_RPT = Preferences.Rows(0)("TA_REVIEW_RPT")
            My.Settings.GET_PHOTOS_WEB_WAY = Preferences.Rows(0)("GET_PHOTOS_WEB_WAY")
            My.Settings.LOCAL_PHOTOS_DIR = Preferences.Rows(0)("LOCAL_PHOTOS_DIR")
            My.Settings.LAST_MODEL_OPEN = Preferences.Rows(0)("LAST_MODEL_OPEN")
            My.Settings.LAST_APP_OPEN = Preferences.Rows(0)("LAST_APP_OPEN")
            My.Settings.SettingTrafficGasolina = Preferences.Rows(0)("SettingTrafficGasolina")
            My.Settings.SettingTrafficDSL = Preferences.Rows(0)("SettingTrafficDSL")
            My.Settings.SettingTrafficGNV = Preferences.Rows(0)("SettingTrafficGNV")
            My.Settings.SettingTrafficPrevious = Preferences.Rows(0)("SettingTrafficPrevious")
            ' Persists every value assigned above to the local user settings in one call.
            My.Settings.Save()
        Else
            ' With no row yet, an empty row keyed by userID is inserted first so the UPDATE in
            ' savePreferencies has a row to change; the current local My.Settings values then
            ' become the stored preferences.
            BD.QueryInsert("insert into USER_PREFERENCES(USER_ID) values (" & userID & ")")
            savePreferencies(userID)
        End If
    End Sub

    ''' <summary>
    ''' Writes the current My.Settings values into the user's existing row with a single UPDATE.
    ''' Text values pass through SqlText, Boolean settings become 1 or 0 through IIf, and
    ''' DemogOnMseOver and Demog_1 go through CInt then CStr. SettingPermissFolder is wrapped in
    ''' double quotes, which MySQL reads as a string literal unless ANSI_QUOTES mode is on.
    ''' </summary>
    Public Sub savePreferencies(ByVal userID As Integer)
        Dim query As Object = "update DORVANEX_USERS.USER_PREFERENCES set " &
                              "SettingPermissFolder= """ & SqlText(My.Settings.SettingPermissFolder) & """," &
                              "Last_Lon= '" & SqlText(My.Settings.Last_Lon) & "'," &
                              "Last_Lat= '" & SqlText(My.Settings.Last_Lat) & "'," &
                              "Setting_Language= '" & SqlText(My.Settings.Setting_Language) & "'," &
                              "RO_FORM= '" & SqlText(My.Settings.RO_FORM) & "'," &
                              "Last_Session_Zoom= '" & SqlText(My.Settings.Last_Session_Zoom) & "'," &
                              "Setting_cluster_Zoom= '" & SqlText(My.Settings.Setting_cluster_Zoom) & "'," &
                              "Last_Session_Maptype= '" & SqlText(My.Settings.Last_Session_Maptype) & "'," &
                              "TA_Distance= '" & SqlText(My.Settings.TA_Distance) & "'," &
                              "TA_COLOR= '" & SqlText(My.Settings.TA_COLOR.ToString) & "'," &
                              "TA_Format= '" & SqlText(My.Settings.TA_Format) & "'," &
                              "TA_UNIT= '" & SqlText(My.Settings.TA_UNIT) & "'," &
                              "TA_Source= '" & SqlText(My.Settings.TA_Source) & "'," &
                              "TA_Transparency= '" & SqlText(My.Settings.TA_Transparency) & "'," &
                              "Setting_Label_Zoom= '" & SqlText(My.Settings.Setting_Label_Zoom) & "'," &
                              "First_Ini_load_Script= '" & SqlText(My.Settings.First_Ini_load_Script) & "'," &
                              "SettingNewSiteID= '" & SqlText(My.Settings.SettingNewSiteID) & "'," &
                              "SettingNewsiteIdmax= '" & SqlText(My.Settings.SettingNewsiteIdmax) & "'," &
                              "DemogOnMseOver= '" & CStr(CInt(My.Settings.DemogOnMseOver)) & "'," &
                              "Demog_1= '" & CStr(CInt(My.Settings.Demog_1)) & "'," &
                              "Demog_2= '" & SqlText(My.Settings.Demog_2) & "'," &
                              "Demog_3= '" & SqlText(My.Settings.Demog_3) & "'," &
                              "Demog_4= '" & SqlText(My.Settings.Demog_4) & "'," &
                              "DemogStacked= '" & IIf(My.Settings.DemogStacked = True, 1, 0) & "'," &
                              "TrafficStacked= '" & IIf(My.Settings.TrafficStacked = True, 1, 0) & "'," &
                              "ShowClosedOUTL= '" & IIf(My.Settings.ShowClosedOUTL = True, 1, 0) & "'," &
                              "ATCF= '" & IIf(My.Settings.ATCF = True, 1, 0) & "'," &
                              "OUTL_FILTER= '" & SqlText(My.Settings.OUTL_FILTER) & "'," &
                              "LOAD_OUTL_atSTART= '" & IIf(My.Settings.LOAD_OUTL_atSTART = True, 1, 0) & "'," &
                              "TA_SUMMARY_RPT= '" & IIf(My.Settings.TA_SUMMARY_RPT = True, 1, 0) & "'," &
                              "TA_REVIEW_RPT= '" & IIf(My.Settings.TA_REVIEW_RPT = True, 1, 0) & "'," &
                              "GET_PHOTOS_WEB_WAY= '" & IIf(My.Settings.GET_PHOTOS_WEB_WAY = True, 1, 0) & "'," &
                              "LOCAL_PHOTOS_DIR= '" & SqlText(My.Settings.LOCAL_PHOTOS_DIR) & "'," &
                              "LAST_MODEL_OPEN= '" & SqlText(My.Settings.LAST_MODEL_OPEN) & "'," &
                              "LAST_APP_OPEN= '" & SqlText(My.Settings.LAST_APP_OPEN) & "'," &
                              "SettingTrafficGasolina= '" & IIf(My.Settings.SettingTrafficGasolina = True, 1, 0) & "'," &
                              "SettingTrafficDSL= '" & IIf(My.Settings.SettingTrafficDSL = True, 1, 0) & "'," &
                              "SettingTrafficGNV= '" & IIf(My.Settings.SettingTrafficGNV = True, 1, 0) & "'," &
                              "SettingTrafficPrevious= '" & IIf(My.Settings.SettingTrafficPrevious = True, 1, 0) & "' " &
                              "where USER_ID=" & userID
        BD.QueryUpdate(query)
    End Sub

    ''' <summary>
    ''' Escapes quotes and backslashes so the value can sit inside a MySQL string literal; Nothing
    ''' becomes an empty string, and non-string values are converted with CStr first, e.g. 12.5
    ''' becomes "12.5" under the current culture's number format.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return MySqlHelper.EscapeString(If(CStr(value), ""))
    End Function
    ''' <summary>
    ''' Leaves BD and Utilities untouched: validates ModelID through the supplied bd1 and, when the
    ''' result is positive, builds a MySQL connection string from the host, user, password, database
    ''' and port clsUsu holds, with a 320-second command timeout, 30-second connect timeout and
    ''' utf8; otherwise returns an empty string.
    ''' </summary>
    Public Function autentificarModelByModelID(ByVal bd1 As BDindependent, ByVal ModelID As Integer) As String ' Para la APP Mobile GetModelDB
        Dim existe = clsUsu.validateModelBymodelID(bd1, ModelID)
        If existe > 0 Then

            Dim ConnectionString = "Data Source=" & clsUsu.SOURCE & ";uid=" & clsUsu.UID & ";Password=" & clsUsu.PWD & ";Database=" & clsUsu.database & ";default command timeout=320;Port=" & clsUsu.PORT & ";character set=utf8;Connection Timeout=30;"
            Return ConnectionString
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Returns clsUsu's model table directly with no filtering at this level.
    ''' </summary>
    Public Function getOnlyModels() As DataTable
        Return clsUsu.getOnlyModels
    End Function
    Public Function getModels() As DataTable
        Return clsUsu.getModels
    End Function

    ''' <summary>
    ''' Sets the shared login before querying, so later calls on clsUsu also see this username as
    ''' _Login.
    ''' </summary>
    Public Function getModelsbyModelID(ByVal username As String, appID As Integer) As DataTable
        clsUsu._Login = username
        Return clsUsu.getModelsbyModelID(appID)
    End Function

    ''' <summary>
    ''' Takes no real input: returns through the ByRef argument whatever name clsUsu last held, and
    ''' returns its territory ID, _OUTL_ID, as the result.
    ''' </summary>
    Public Function getNombreUser(ByRef nombre As String) As Integer ' solo me retorna el userID, para el entorno Modelid ya se esta validando por la funcion
        nombre = clsUsu._Name
        Return clsUsu._OUTL_ID
    End Function


    ''' <summary>
    ''' Delegates to clsUsu.getLog; the table comes back exactly as clsUsu builds it.
    ''' </summary>
    Public Function getLog() As DataTable
        Return clsUsu.getLog()
    End Function

End Class
