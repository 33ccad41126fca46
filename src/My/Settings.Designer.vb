Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("C:\")>
        Public Property SettingPermissFolder() As String
            Get
                Return CType(Me("SettingPermissFolder"), String)
            End Get
            Set
                Me("SettingPermissFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("25")>
        Public Property Last_Lon() As Single
            Get
                Return CType(Me("Last_Lon"), Single)
            End Get
            Set
                Me("Last_Lon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-16")>
        Public Property Last_Lat() As Single
            Get
                Return CType(Me("Last_Lat"), Single)
            End Get
            Set
                Me("Last_Lat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Setting_Last_map() As String
            Get
                Return CType(Me("Setting_Last_map"), String)
            End Get
            Set
                Me("Setting_Last_map") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("English")>
        Public Property Setting_Language() As String
            Get
                Return CType(Me("Setting_Language"), String)
            End Get
            Set
                Me("Setting_Language") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property RO_FORM() As String
            Get
                Return CType(Me("RO_FORM"), String)
            End Get
            Set
                Me("RO_FORM") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property Setting_cluster_Zoom() As String
            Get
                Return CType(Me("Setting_cluster_Zoom"), String)
            End Get
            Set
                Me("Setting_cluster_Zoom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property Last_Session_Zoom() As String
            Get
                Return CType(Me("Last_Session_Zoom"), String)
            End Get
            Set
                Me("Last_Session_Zoom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property Last_Session_Maptype() As String
            Get
                Return CType(Me("Last_Session_Maptype"), String)
            End Get
            Set
                Me("Last_Session_Maptype") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Setting_Find_Address() As String
            Get
                Return CType(Me("Setting_Find_Address"), String)
            End Get
            Set
                Me("Setting_Find_Address") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("500")>
        Public Property TA_Distance() As Double
            Get
                Return CType(Me("TA_Distance"), Double)
            End Get
            Set
                Me("TA_Distance") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("255, 128, 128")>
        Public Property TA_COLOR() As Global.System.Drawing.Color
            Get
                Return CType(Me("TA_COLOR"), Global.System.Drawing.Color)
            End Get
            Set
                Me("TA_COLOR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property TA_Format() As String
            Get
                Return CType(Me("TA_Format"), String)
            End Get
            Set
                Me("TA_Format") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Km")>
        Public Property TA_UNIT() As String
            Get
                Return CType(Me("TA_UNIT"), String)
            End Get
            Set
                Me("TA_UNIT") = value

            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property TA_Source() As Integer
            Get
                Return CType(Me("TA_Source"), Integer)
            End Get
            Set
                Me("TA_Source") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("50")>
        Public Property TA_Transparency() As Integer
            Get
                Return CType(Me("TA_Transparency"), Integer)
            End Get
            Set
                Me("TA_Transparency") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("9")>
        Public Property Setting_Label_Zoom() As Integer
            Get
                Return CType(Me("Setting_Label_Zoom"), Integer)
            End Get
            Set
                Me("Setting_Label_Zoom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property First_Ini_load_Script() As Long
            Get
                Return CType(Me("First_Ini_load_Script"), Long)
            End Get
            Set
                Me("First_Ini_load_Script") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")>
        Public Property DefaultBDsource() As String
            Get
                Return CType(Me("DefaultBDsource"), String)
            End Get
            Set
                Me("DefaultBDsource") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("root")>
        Public Property DefaultBDUID() As String
            Get
                Return CType(Me("DefaultBDUID"), String)
            End Get
            Set
                Me("DefaultBDUID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property DefaultBDpwd() As String
            Get
                Return CType(Me("DefaultBDpwd"), String)
            End Get
            Set
                Me("DefaultBDpwd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("3306")>
        Public Property DefaultBDport() As String
            Get
                Return CType(Me("DefaultBDport"), String)
            End Get
            Set
                Me("DefaultBDport") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property SettingNewSiteID() As Integer
            Get
                Return CType(Me("SettingNewSiteID"), Integer)
            End Get
            Set
                Me("SettingNewSiteID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property SettingNewsiteIdmax() As Integer
            Get
                Return CType(Me("SettingNewsiteIdmax"), Integer)
            End Get
            Set
                Me("SettingNewsiteIdmax") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property DemogOnMseOver() As Short
            Get
                Return CType(Me("DemogOnMseOver"), Short)
            End Get
            Set
                Me("DemogOnMseOver") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property Demog_1() As Short
            Get
                Return CType(Me("Demog_1"), Short)
            End Get
            Set
                Me("Demog_1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Demog_2() As String
            Get
                Return CType(Me("Demog_2"), String)
            End Get
            Set
                Me("Demog_2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Demog_3() As String
            Get
                Return CType(Me("Demog_3"), String)
            End Get
            Set
                Me("Demog_3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Demog_4() As String
            Get
                Return CType(Me("Demog_4"), String)
            End Get
            Set
                Me("Demog_4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DemogStacked() As Boolean
            Get
                Return CType(Me("DemogStacked"), Boolean)
            End Get
            Set
                Me("DemogStacked") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property TrafficStacked() As Boolean
            Get
                Return CType(Me("TrafficStacked"), Boolean)
            End Get
            Set
                Me("TrafficStacked") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property ShowClosedOUTL() As Boolean
            Get
                Return CType(Me("ShowClosedOUTL"), Boolean)
            End Get
            Set
                Me("ShowClosedOUTL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property ATCF() As Boolean
            Get
                Return CType(Me("ATCF"), Boolean)
            End Get
            Set
                Me("ATCF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property OUTL_FILTER() As String
            Get
                Return CType(Me("OUTL_FILTER"), String)
            End Get
            Set
                Me("OUTL_FILTER") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property LOAD_OUTL_atSTART() As Boolean
            Get
                Return CType(Me("LOAD_OUTL_atSTART"), Boolean)
            End Get
            Set
                Me("LOAD_OUTL_atSTART") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property TA_SUMMARY_RPT() As Boolean
            Get
                Return CType(Me("TA_SUMMARY_RPT"), Boolean)
            End Get
            Set
                Me("TA_SUMMARY_RPT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property TA_REVIEW_RPT() As Boolean
            Get
                Return CType(Me("TA_REVIEW_RPT"), Boolean)
            End Get
            Set
                Me("TA_REVIEW_RPT") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property GET_PHOTOS_WEB_WAY() As Boolean
            Get
                Return CType(Me("GET_PHOTOS_WEB_WAY"), Boolean)
            End Get
            Set
                Me("GET_PHOTOS_WEB_WAY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LOCAL_PHOTOS_DIR() As String
            Get
                Return CType(Me("LOCAL_PHOTOS_DIR"), String)
            End Get
            Set
                Me("LOCAL_PHOTOS_DIR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LAST_MODEL_OPEN() As Integer
            Get
                Return CType(Me("LAST_MODEL_OPEN"), Integer)
            End Get
            Set
                Me("LAST_MODEL_OPEN") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LAST_APP_OPEN() As String
            Get
                Return CType(Me("LAST_APP_OPEN"), String)
            End Get
            Set
                Me("LAST_APP_OPEN") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SettingTrafficGasolina() As Boolean
            Get
                Return CType(Me("SettingTrafficGasolina"), Boolean)
            End Get
            Set
                Me("SettingTrafficGasolina") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SettingTrafficDSL() As Boolean
            Get
                Return CType(Me("SettingTrafficDSL"), Boolean)
            End Get
            Set
                Me("SettingTrafficDSL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SettingTrafficGNV() As Boolean
            Get
                Return CType(Me("SettingTrafficGNV"), Boolean)
            End Get
            Set
                Me("SettingTrafficGNV") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SettingTrafficPrevious() As Boolean
            Get
                Return CType(Me("SettingTrafficPrevious"), Boolean)
            End Get
            Set
                Me("SettingTrafficPrevious") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property DisplayTxtDemog() As Boolean
            Get
                Return CType(Me("DisplayTxtDemog"), Boolean)
            End Get
            Set
                Me("DisplayTxtDemog") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2")>
        Public Property DORVANEX_APP_COLOR() As Integer
            Get
                Return CType(Me("DORVANEX_APP_COLOR"), Integer)
            End Get
            Set
                Me("DORVANEX_APP_COLOR") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.ZALLALIA.My.MySettings
            Get
                Return Global.ZALLALIA.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
