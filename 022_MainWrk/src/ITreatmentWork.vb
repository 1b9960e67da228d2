''' <summary>
''' Exposes a read-write cTreatmentWork property and a read-only string property named frmPatientID.
''' </summary>
Public Interface ITreatmentWork
    Property SelectedTreatmentWork() As cTreatmentWork
    ReadOnly Property frmPatientID() As String
End Interface
