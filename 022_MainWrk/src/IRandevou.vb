''' <summary>
''' Pairs LoadRandevou, which takes a Boolean ReloadAllRecalls flag, with a read-write Boolean
''' RandevouLocked property.
''' </summary>
Public Interface IRandevou

    Sub LoadRandevou(ReloadAllRecalls As Boolean)
    Property RandevouLocked() As Boolean

End Interface
