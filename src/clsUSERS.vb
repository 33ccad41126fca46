' Holds one user's login and the per-model connection details read through BD.QueryView from the
' USERS, USERS_MODEL and INFO_ join. Callers set _Login and _Contrasena first. validate,
' validateMarketName and validateModel then match the login and the EncriptarStr form of the
' password and copy the matched row into the fields. They also decrypt the stored connection
' password with DesencriptarStr and set the shared Utilities.timebomb. validate also records the
' session in LOGGED, using GetIpAddress, and sets Utilities.LoggedId, while the get methods return
' the apps and models linked to the current login.
Imports System.IO
Imports System.Net
Public Class clsUSERS
    Private UserID As Integer = 0
    Private Login As String = ""
    Private Contrasena As String = ""
    Private TypeUserID As Integer = 0
    Private Name As String = ""
    Private OUTL_ID As Integer
    ''' <summary>
    ''' database, SOURCE, UID, PWD and PORT are copied from columns 5 to 9 (Name_, SOURCE_, UID_,
    ''' PWD_, PORT_) of the validate queries; PWD holds the value after DesencriptarStr.
    ''' </summary>
    Public database As String
    Public empresa As String
    Public SOURCE As String
    Public UID As String
    Public PWD As String
    Public PORT As String


    Public Property _UserID() As Integer
        Get
            Return UserID
        End Get
        Set(ByVal value As Integer)
            UserID = value
        End Set
    End Property

    Public Property _Login() As String
        Get
            Return Login
        End Get
        Set(ByVal value As String)
            Login = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the password as typed; each query that uses it passes it through EncriptarStr first
    ''' and compares the result with user_password.
    ''' </summary>
    Public Property _Contrasena() As String
        Get
            Return Contrasena
        End Get
        Set(ByVal value As String)
            Contrasena = value
        End Set
    End Property


    Public Property _TypeUserID() As Integer
        Get
            Return TypeUserID
        End Get
        Set(ByVal value As Integer)
            TypeUserID = value
        End Set
    End Property

    Public Property _OUTL_ID() As Integer
        Get
            Return OUTL_ID
        End Get
        Set(ByVal value As Integer)
            OUTL_ID = value
        End Set
    End Property

    Public Property _Name() As String
        Get
            Return Name
        End Get
        Set(ByVal value As String)
            Name = value
        End Set
    End Property

    ''' <summary>
    ''' Doubles backslashes and single quotes so text can sit inside a quoted SQL literal: O'Brien
    ''' becomes O''Brien and a\b becomes a\\b; Nothing gives an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Downloads the public-IP page through the system proxy with the default network credentials,
    ''' strips the fixed HTML wrapper and label, and returns what remains; any text outside those
    ''' exact fragments stays in the result.
    ''' </summary>
    Public Function GetIpAddress() As String


        Using cli As New System.Net.WebClient

        'Utilizo IE para simular mejor la petición hecha al servidor y así que no
        'me envíe páginas en cache
        cli.Headers.Add("user-agent",
            "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR1.0.3705;)")

        'Este sitio es ideal para obtener nuestra IP publica
        Dim url As String = "http://checkip.dyndns.org/"

        'Definimos el proxy
        Dim objProxy As IWebProxy = WebRequest.GetSystemWebProxy

        'Asignamos las credenciales por defecto al proxy
        objProxy.Credentials = CredentialCache.DefaultNetworkCredentials

        'Se las asignamos al cliente
        cli.Proxy = objProxy

        Dim stream As Stream
        ' A failed OpenRead returns an empty string, which validate then stores as the IP in
        ' LOGGED.
        Try

            'Descargamos el contenido HTML
            stream = cli.OpenRead(url)
        Catch ex As Exception

            'Si hay error es por que no hay internet
            Return ""
        End Try

        Dim html As String
        Using sr As New StreamReader(stream)
            html = sr.ReadToEnd
        End Using

        'La cadena buscada es la siguiente:
        '<html><body>Dirección IP actual: xxx.xxx.xxx.xxx</body></html> 
        'por lo que eliminacmos todo lo que no nos sirve
        html = html.Replace("<html><head><title>Current IP Check</title></head><body>", "").Replace("</body></html>", "").ToString
        html = html.Replace("Current IP Address: ", "")
        html = html.Replace(vbCrLf, "")
        Return html
        End Using
    End Function
    ''' <summary>
    ''' Returns UserID and sets appID from APP_ID when exactly one row matches the login and
    ''' password; it returns 0 when several rows match, and -1 when none match or an exception is
    ''' raised.
    ''' </summary>
    Public Function validate(ByRef appID As Integer) As Integer
        Try
            Dim dt As New DataTable
            dt = BD.QueryView("select USERS_id,user_level,user_name, OUTL_ID as OUTL_ID,empresa,Name_, SOURCE_, UID_,PWD_, PORT_, timebomb,APP_ID,INFO_.ID_ as ModelID  from USERS inner join USERS_MODEL on USERS.USERS_ID=USERS_MODEL.USER_ID inner join INFO_ on USERS_MODEL.MODEL_ID=INFO_.ID_  where  User_Login = '" & SqlText(Login) & "' and user_password = '" & SqlText(FuncionEncriptacion.EncriptarStr(Contrasena)) & "'")
            If dt.Rows.Count = 1 Then

                Me.UserID = dt.Rows(0)(0)
                Me.TypeUserID = dt.Rows(0)(1)
                Me.Name = dt.Rows(0)(2)
                OUTL_ID = dt.Rows(0)(3)
                Me.empresa = dt.Rows(0)(4)
                Me.database = dt.Rows(0)(5)
                Me.SOURCE = dt.Rows(0)(6)
                Me.UID = dt.Rows(0)(7)
                Me.PWD = FuncionEncriptacion.DesencriptarStr(dt.Rows(0)(8))
                Me.PORT = dt.Rows(0)(9)
                ' timebomb is stored in Utilities rather than in this object, so each successful
                ' validation overwrites it.
                Utilities.timebomb = dt.Rows(0)("timebomb")
                appID = dt.Rows(0)("APP_ID")
                ' The session row records the user, app, model, the time as formatted by
                ' Utilities.AssembleDateTime, the assembly version, the public IP and the computer
                ' name; calling GetIpAddress makes this insert wait on a web request.
                BD.ConsultWithOutAlerts("insert into LOGGED(UserID,appID,ModelID,Fecha,Version,IP,Computer) values (" & UserID & "," & appID & "," & dt.Rows(0)("modelID") & ",'" & Utilities.AssembleDateTime(Now) & "','" & My.Application.Info.Version.ToString & "','" & SqlText(GetIpAddress()) & "','" & SqlText(My.Computer.Name) & "')")
                ' Must run after the insert: the newest row is taken to be this user's highest id from this computer.
                Utilities.LoggedId = BD.QueryView("select max(id) from LOGGED where UserID=" & UserID & " and Computer='" & SqlText(My.Computer.Name) & "'").Rows(0)(0)

                Return Me.UserID
            ElseIf dt.Rows.Count > 1 Then
                ' With several matches only the level, name, OUTL_ID and empresa are taken, from
                ' the first row; UserID and the connection fields keep their previous values, and
                ' validateMarketName or validateModel add a market name or model filter that can
                ' narrow the match to one row.
                Me.Name = dt.Rows(0)(2)
                OUTL_ID = dt.Rows(0)(3)
                Me.empresa = dt.Rows(0)(4)
                Me.TypeUserID = dt.Rows(0)(1)
                Return 0

            End If

            Return -1
        Catch ex As Exception
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Like validate, but APP_ID must also equal Utilities._AppID and INFO_.NAME_ must equal the
    ''' given name; only exactly one row counts as success, and no match, several matches or an
    ''' error all return 0 without writing LOGGED.
    ''' </summary>
    Public Function validateMarketName(MarketName1 As String) As Integer
        Try
            Dim dt As New DataTable
            dt = BD.QueryView("select USERS_id,user_level,user_name,OUTL_ID as OUTL_ID,empresa,Name_, SOURCE_, UID_,PWD_, PORT_,timebomb from USERS inner join USERS_MODEL on USERS.USERS_ID=USERS_MODEL.USER_ID inner join INFO_ on USERS_MODEL.MODEL_ID=INFO_.ID_  where APP_ID= " & Utilities._AppID & " and User_Login = '" & SqlText(Login) & "' and user_password = '" & SqlText(FuncionEncriptacion.EncriptarStr(Contrasena)) & "' and INFO_.NAME_='" & SqlText(MarketName1) & "'")
            If dt.Rows.Count = 1 Then
                Me.UserID = dt.Rows(0)(0)
                Me.TypeUserID = dt.Rows(0)(1)
                Me.Name = dt.Rows(0)(2)
                OUTL_ID = dt.Rows(0)(3)
                Me.empresa = dt.Rows(0)(4)
                Me.database = dt.Rows(0)(5)
                Me.SOURCE = dt.Rows(0)(6)
                Me.UID = dt.Rows(0)(7)
                Me.PWD = FuncionEncriptacion.DesencriptarStr(dt.Rows(0)(8))
                Me.PORT = dt.Rows(0)(9)
                Utilities.timebomb = dt.Rows(0)("timebomb")

                Return Me.UserID
            End If
            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Filters by Utilities._AppID and the given model id; unlike validateMarketName it accepts
    ''' several rows and loads the first one returned.
    ''' </summary>
    Public Function validateModel(ModelID As Integer) As Integer
        Try
            Dim dt As New DataTable
            dt = BD.QueryView("select USERS_id,user_level,user_name,OUTL_ID as OUTL_ID,empresa,Name_, SOURCE_, UID_,PWD_, PORT_,timebomb from USERS inner join USERS_MODEL on USERS.USERS_ID=USERS_MODEL.USER_ID inner join INFO_ on USERS_MODEL.MODEL_ID=INFO_.ID_  where APP_ID= " & Utilities._AppID & " and User_Login = '" & SqlText(Login) & "' and user_password = '" & SqlText(FuncionEncriptacion.EncriptarStr(Contrasena)) & "' and USERS_MODEL.MODEL_ID=" & ModelID)
            If dt.Rows.Count >= 1 Then
                Me.UserID = dt.Rows(0)(0)
                Me.TypeUserID = dt.Rows(0)(1)
                Me.Name = dt.Rows(0)(2)
                OUTL_ID = dt.Rows(0)(3)
                Me.empresa = dt.Rows(0)(4)
                Me.database = dt.Rows(0)(5)
                Me.SOURCE = dt.Rows(0)(6)
                Me.UID = dt.Rows(0)(7)
                Me.PWD = FuncionEncriptacion.DesencriptarStr(dt.Rows(0)(8))
                Me.PORT = dt.Rows(0)(9)
                Utilities.timebomb = dt.Rows(0)("timebomb")

                Return Me.UserID
            End If
            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Runs on the given connection with APP_ID fixed at 2 and no login or password filter; the
    ''' query's constant first columns set TypeUserID to 0, Name to "0" and empresa to empty, UserID
    ''' is left untouched, and success returns 1 rather than an id.
    ''' </summary>
    Public Function validateModelBymodelID(ByVal bd1 As BDindependent, ModelID As Integer) As Integer
        Try
            Dim dt As New DataTable
            ' DISTINCT merges rows that are identical across the model's users, so success needs
            ' them all to share the same OUTL_ID and connection values; any difference yields more
            ' than one row and a result of 0.
            dt = bd1.QueryView("select distinct 0,0,0,OUTL_ID as OUTL_ID,'',Name_, SOURCE_, UID_,PWD_, PORT_ ,timebomb from USERS inner join USERS_MODEL on USERS.USERS_ID=USERS_MODEL.USER_ID inner join INFO_ on USERS_MODEL.MODEL_ID=INFO_.ID_  where APP_ID=2 and USERS_MODEL.MODEL_ID=" & ModelID, "")
            If dt.Rows.Count = 1 Then
                Me.TypeUserID = dt.Rows(0)(1)
                Me.Name = dt.Rows(0)(2)
                OUTL_ID = dt.Rows(0)(3)
                Me.empresa = dt.Rows(0)(4)
                Me.database = dt.Rows(0)(5)
                Me.SOURCE = dt.Rows(0)(6)
                Me.UID = dt.Rows(0)(7)
                Me.PWD = FuncionEncriptacion.DesencriptarStr(dt.Rows(0)(8))
                Me.PORT = dt.Rows(0)(9)
                Utilities.timebomb = dt.Rows(0)("timebomb")

                Return 1
            End If

            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Returns the distinct APPS_ ID and NAME pairs linked to the login, sorted by name, matching
    ''' on the login alone.
    ''' </summary>
    Public Function getOnlyModels() As DataTable
        If Utilities.ApplicationEmpresaUser <> "DORVANEX" Then
            Return BD.QueryView("select distinct APPS_.ID,APPS_.NAME from USERS inner join USERS_MODEL on USERS.USERS_ID=USERS_MODEL.USER_ID inner join INFO_ on USERS_MODEL.MODEL_ID=INFO_.ID_  inner join APPS_ on USERS_MODEL.APP_ID=APPS_.ID where User_Login = '" & SqlText(Login) & "' order by NAME")
        Else
            Return BD.QueryView("select distinct APPS_.ID,APPS_.NAME from USERS inner join USERS_MODEL on USERS.USERS_ID=USERS_MODEL.USER_ID inner join INFO_ on USERS_MODEL.MODEL_ID=INFO_.ID_  inner join APPS_ on USERS_MODEL.APP_ID=APPS_.ID where User_Login = '" & SqlText(Login) & "' order by NAME")
        End If

    End Function
    ''' <summary>
    ''' Returns the model ids and display names (as res) that the login has within the given app id,
    ''' sorted by display name.
    ''' </summary>
    Public Function getModelsbyModelID(appID As Integer) As DataTable
        Return BD.QueryView("select distinct USERS_MODEL.MODEL_ID , INFO_.name_Display as res from USERS inner join USERS_MODEL on USERS.USERS_ID=USERS_MODEL.USER_ID inner join INFO_ on USERS_MODEL.MODEL_ID=INFO_.ID_  inner join APPS_ on USERS_MODEL.APP_ID=APPS_.ID where User_Login = '" & SqlText(Login) & "' and APPS_.ID=" & appID & " order by res")
    End Function
    ''' <summary>
    ''' Like getModelsbyModelID, but it takes the app from Utilities._AppID and also requires the
    ''' encrypted password to match.
    ''' </summary>
    Public Function getModels() As DataTable
        Return BD.QueryView("select distinct MODEL_ID,name_Display as name from USERS inner join USERS_MODEL on USERS.USERS_ID=USERS_MODEL.USER_ID inner join INFO_ on USERS_MODEL.MODEL_ID=INFO_.ID_ where APP_ID= " & Utilities._AppID & " and User_Login = '" & SqlText(Login) & "' and user_password = '" & SqlText(FuncionEncriptacion.EncriptarStr(Contrasena)) & "' order by name")
    End Function

    ''' <summary>
    ''' Lists every user's name, OUTL_ID, user_last_save and e-mail, with no filter.
    ''' </summary>
    Public Function getLog() As DataTable
        Return BD.QueryView("select user_name,OUTL_ID,user_last_save, user_email from USERS order by user_name")
    End Function

End Class
