''' <summary>
''' Requires one LoadPayments routine that takes a Boolean parameter named ReloadAllRecalls.
''' </summary>
Public Interface IPayments

    Sub LoadPayments(ReloadAllRecalls As Boolean)

End Interface
