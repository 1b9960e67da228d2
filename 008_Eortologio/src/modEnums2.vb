Public Module modEnums2
    ''' <summary>
    ''' What frmEortologio reports to its host through frmEortologioEventsDel.
    ''' </summary>
    Public Enum frmEvent
        frmLoad
        frmClose
        ''' <summary>A note was saved or deleted: the host reloads its own copy of the feasts.</summary>
        ReloadEvents
    End Enum
End Module
