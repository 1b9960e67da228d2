''' <summary>
''' Generic contract with one read-write EpilegmeniEgrafi property whose type is the parameter T.
''' </summary>
Public Interface IEpilogiApoLista(Of T)

    Property EpilegmeniEgrafi() As T

End Interface
