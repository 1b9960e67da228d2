''' <summary>
''' Requires one parameterless LoadMembers routine, which returns no value.
''' </summary>
Public Interface IMembers

    Sub LoadMembers()

End Interface
