''' <summary>
''' Requires one parameterless LoadCharges routine, which returns no value.
''' </summary>
Public Interface ICharges
    Sub LoadCharges()
End Interface
