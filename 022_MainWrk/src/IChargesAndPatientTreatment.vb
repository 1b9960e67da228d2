''' <summary>
''' Requires three members: two parameterless loading routines and DeleteCharge, which returns a
''' Boolean.
''' </summary>
Public Interface IChargesAndPatientTreatment
    Sub LoadCharges()
    Sub LoadPatientTreatmentsInGrid()
    Function DeleteCharge() As Boolean
End Interface
