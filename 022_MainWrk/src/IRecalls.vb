''' <summary>
''' Requires one LoadRecalls routine that takes a Boolean ReloadAllRecalls flag and returns no
''' value.
''' </summary>
Public Interface IRecalls

    Sub LoadRecalls(ReloadAllRecalls As Boolean)

End Interface
