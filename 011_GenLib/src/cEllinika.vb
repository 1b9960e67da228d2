Imports System.Threading

Public Class cEllinika
    ''' <summary>
    ''' Returns the text unchanged unless the UI culture name starts with "el". Otherwise it strips
    ''' the accent from each toned vowel and keeps its case.
    ''' </summary>
    Public Function RemoveTono(ByVal str As String) As String
        If Not Thread.CurrentThread.CurrentUICulture.Name.StartsWith("el") Then Return str
        str = str.Replace("Ά", "Α")
        str = str.Replace("Έ", "Ε")
        str = str.Replace("Ή", "Η")
        str = str.Replace("Ί", "Ι")
        str = str.Replace("Ό", "Ο")
        str = str.Replace("Ύ", "Υ")
        str = str.Replace("Ώ", "Ω")

        str = str.Replace("ά", "α")
        str = str.Replace("έ", "ε")
        str = str.Replace("ή", "η")
        str = str.Replace("ί", "ι")
        str = str.Replace("ό", "ο")
        str = str.Replace("ύ", "υ")
        str = str.Replace("ώ", "ω")

        ' Every sigma, capital or small, becomes final sigma ς, so sigma no longer differs by case
        ' or by position in the word.
        str = str.Replace("Σ", "ς")
        str = str.Replace("σ", "ς")

        Return str
    End Function
End Class
