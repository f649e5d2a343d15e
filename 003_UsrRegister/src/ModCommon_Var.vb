''' <summary>
''' Holds a shared enumeration whose first member, None, has value zero.
''' </summary>
Public Module ModCommon_Var
    Public Enum DB
        None
        Mater
        Sys
        Comp
    End Enum 'DB
End Module
