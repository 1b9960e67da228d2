''' <summary>
''' Holds shared enumerations: a two-valued validation result under many alias names, and a
''' free/busy status numbered 0 to 3.
''' </summary>
Public Module modEnums

    ''' <summary>
    ''' Result of a validation check; Passed is the default value 0.
    ''' </summary>
    Public Enum Validation
        Passed
        ''' <summary>
        ''' Implicit numbering after Passed gives Failed the value 1.
        ''' </summary>
        Failed
        ''' <summary>
        ''' Each alias here equals Passed, so a check against Passed also matches OK or Valid.
        ''' </summary>
        OK = Passed : Success = Passed : Succeeded = Passed : Succeed = Passed : Valid = Passed : ValidData = Passed : ValidEntry = Passed : ValidationOK = Passed : ValidationSucceeded = Passed : NO_ERRORS = Passed
        ''' <summary>
        ''' Every alias on this and the next line equals Failed.
        ''' </summary>
        CannotSave = Failed : ERRORS = Failed : Err = Failed : [Error] = Failed : ErrorExists = Failed : Failed_ErrorsDetected = Failed : FieldMissed = Failed : GenError = Failed : Invalid = Failed : InvalidData = Failed : InvalidEntry = Failed
        NotOK = Failed : NotValid = Failed : OutOfRange = Failed : Text_Is_Not_Complete = Failed : ValidationError = Failed : ValidationFailed = Failed : fail = Failed
    End Enum

    Public Enum OlBusyStatus
        olFree = 0
        olTentative = 1
        olBusy = 2
        olOutOfOffice = 3
    End Enum

End Module
