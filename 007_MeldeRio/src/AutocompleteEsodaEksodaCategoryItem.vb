''' <summary>
''' Holds a matched category's text and whether it matched at the start or elsewhere; ToString
''' returns the text for display.
''' </summary>
Public Class AutocompleteEsodaEksodaCategoryItem
    Public Property Category As String
    Public Property Position As MainWrk.modEnums.FoundPosition
    Public Sub New(ByVal Category As String, ByVal Postition As MainWrk.modEnums.FoundPosition)
        Me.Category = Category
        Position = Postition
    End Sub

    Public Overrides Function ToString() As String
        Return Category
    End Function
End Class
