Namespace Localization

    ''' <summary>
    ''' The program's string table. The neutral resources are Greek, the "en" satellite English.
    ''' </summary>
    Public Class Language

        ''' <summary>
        ''' The ResourceManager looks each key up in the thread's UI culture at the time of the
        ''' call, so the one taken before SetUILanguage answers in the language chosen there.
        ''' </summary>
        Public Shared Function GetResources() As System.Resources.ResourceManager
            Return Global.My.Resources.Resources.ResourceManager
        End Function

    End Class

End Namespace
