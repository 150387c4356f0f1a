''' <summary>
''' Holds module-level state that other classes reach globally: a return-type enum, shared objects,
''' a default skin instance and an application-close flag.
''' </summary>
Public Module DLLObjects
    'Other Classes Global Access
    Public Enum MyReturnType
        CLOSE = 0
        CSV = 1
        PRINT = 2
        SELECT_CLOSE = 3
        DATA_MODIFIED = 4
    End Enum

    Public License As License10, ApplicationInfo As AppInfo10, DB As DB30, Prompts As Prompts20, CurrentUser As UserInfo20
    Public LoadQuery As LoadQuery20, Skin As New Skin20, CloseApplication As Boolean = False

End Module
