''' <summary>
''' Default property, so an implementer can be indexed by a modEnums.Source value to get or set a
''' cAsthenis.
''' </summary>
Public Interface IEpilogiAstheni

    Default Property EpilegmenosAsthenis(intCaller As modEnums.Source) As cAsthenis

End Interface
