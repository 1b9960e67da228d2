Public Module modEnums

    ''' <summary>
    ''' Result of a validation check; Passed is the default value 0.
    ''' </summary>
    Public Enum Validation
        Passed
        Failed
    End Enum

    Public Enum OlBusyStatus
        olFree = 0
        olTentative = 1
        olBusy = 2
        olOutOfOffice = 3
    End Enum

End Module
