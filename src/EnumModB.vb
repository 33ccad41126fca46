' The application (edition) ids that Utilities._AppID holds; the main window names the Planner (2).
Public Module EnumModB
    Public Enum EnumApplication
        DORVANEX_PLANNER2020 = 2
    End Enum
End Module
