''' <summary>
''' Describes one drawing style for a treatment and keeps a fixed list of such styles.
''' cTreatmentDesignStyle holds an ID, a display text, a file title, preview file names, two flags
''' and a z_order string. Its ToString returns the display text, so anything that converts a style
''' to a string shows that text. cTreatmentDesignStyleCollection is a typed wrapper over
''' CollectionBase. LoadCollection must run first to clear it and refill it with sixteen styles
''' whose IDs 0 to 15 match their list positions, and GetDesignStyleByID relies on that match
''' because it indexes by position instead of searching.
''' </summary>
Public Class cTreatmentDesignStyle

    Private mstrID As String, mstrDescription As String, mstrFileTitle As String
    Private mstrPreviewCanvasFileName As String, mstrPreviewPathFileName As String

    ''' <summary>
    ''' NoPath is a public field that defaults to False. LoadCollection sets it to True only for the
    ''' LIGAMENT style, ID 3.
    ''' </summary>
    Public NoPath As Boolean    'exei stoxeio
    ''' <summary>
    ''' This is a Boolean despite its string-style prefix and defaults to False. LoadCollection sets
    ''' it True only for ID 0 and explicitly False for ID 1.
    ''' </summary>
    Private mstrExeiPollesPlevres As Boolean
    ''' <summary>
    ''' z_order is stored as text. LoadCollection gives "10000" to ID 1 and "0" to every other
    ''' style.
    ''' </summary>
    Public z_order As String
    ''' <summary>
    ''' The ID is kept as a string, but LoadCollection assigns integers, which are converted
    ''' implicitly, so 3 is stored as "3".
    ''' </summary>
    Property ID() As String
        Get
            Return mstrID
        End Get
        Set(ByVal Value As String)
            mstrID = Value
        End Set
    End Property

    Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal Value As String)
            mstrDescription = Value
        End Set
    End Property

    Property FileTitle() As String
        Get
            Return mstrFileTitle
        End Get

        Set(ByVal Value As String)
            mstrFileTitle = Value
        End Set
    End Property

    ''' <summary>
    ''' LoadCollection never assigns this, so it stays Nothing for every loaded style.
    ''' </summary>
    Property PreviewCanvasFileName() As String
        Get
            Return mstrPreviewCanvasFileName
        End Get
        Set(ByVal Value As String)
            mstrPreviewCanvasFileName = Value
        End Set
    End Property

    Property PreviewPathFileName() As String
        Get
            Return mstrPreviewPathFileName
        End Get

        Set(ByVal Value As String)
            mstrPreviewPathFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing when the description was never set or its resource key was not found.
    ''' </summary>
    Overrides Function ToString() As String
        Return mstrDescription
    End Function

    Property ExeiPollesPlevres() As Boolean
        Get
            Return mstrExeiPollesPlevres
        End Get

        Set(ByVal Value As Boolean)
            mstrExeiPollesPlevres = Value
        End Set
    End Property

End Class

''' <summary>
''' Add and the default Items property cast to and from cTreatmentDesignStyle, so callers get typed
''' access over the untyped CollectionBase list.
''' </summary>
Public Class cTreatmentDesignStyleCollection
    Inherits CollectionBase

    Public Sub Add(ByVal oTreatmentDesignStyle As cTreatmentDesignStyle)
        List.Add(oTreatmentDesignStyle)
    End Sub

    ''' <summary>
    ''' Because this is the Default property, coll(3) reads the item at zero-based position 3. An
    ''' index outside 0 to Count-1 throws from the underlying list.
    ''' </summary>
    Default Public Property Items(ByVal iIndex As Integer) As cTreatmentDesignStyle
        Get
            Return (CType(List.Item(iIndex), cTreatmentDesignStyle))
        End Get

        Set(ByVal Value As cTreatmentDesignStyle)
            List.Item(iIndex) = Value
        End Set
    End Property

    Public Sub LoadCollection(ByVal rm As Resources.ResourceManager)
        ' θέτω την λίστα των απεικονίσεων

        List.Clear()
        ' The list was cleared just above, so calling LoadCollection again replaces the styles
        ' instead of appending a second set of sixteen.
        Dim oTreatmentDesignStyle As New cTreatmentDesignStyle
        ' The display text is read from the supplied ResourceManager for the current UI culture. A
        ' missing key gives Nothing, which ToString then returns.
        oTreatmentDesignStyle.Description = rm.GetString("FILLING")            '0
        oTreatmentDesignStyle.FileTitle = "Emfraksi"
        oTreatmentDesignStyle.PreviewPathFileName = "EmfraksiPreview"
        oTreatmentDesignStyle.ID = 0
        oTreatmentDesignStyle.ExeiPollesPlevres = True
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        ' A new instance is needed for each style. Reusing the old one would add the same object
        ' again, and the next assignments would overwrite the style already in the list.
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("CROWN")           '1
        oTreatmentDesignStyle.FileTitle = "Stefani"
        oTreatmentDesignStyle.PreviewPathFileName = "StefaniPreview"
        oTreatmentDesignStyle.ID = 1
        oTreatmentDesignStyle.ExeiPollesPlevres = False
        ' The crown is the only style given a z_order other than "0".
        oTreatmentDesignStyle.z_order = "10000"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        ' ExeiPollesPlevres is left unset here and on every later style, so it stays False.
        oTreatmentDesignStyle.Description = rm.GetString("IMAGE")       '2
        oTreatmentDesignStyle.FileTitle = "Rectangle"
        oTreatmentDesignStyle.PreviewPathFileName = "RectanglePreview"
        oTreatmentDesignStyle.ID = 2
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("LIGAMENT")        '3   splint
        oTreatmentDesignStyle.FileTitle = "Syndesi"
        oTreatmentDesignStyle.PreviewPathFileName = "SyndesiPreview"
        oTreatmentDesignStyle.ID = 3
        oTreatmentDesignStyle.NoPath = True
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("EXTRACTION")         '4
        oTreatmentDesignStyle.FileTitle = "Exagwgi"
        oTreatmentDesignStyle.PreviewPathFileName = "ExagwgiPreview"
        oTreatmentDesignStyle.ID = 4
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("ROOT")            '5
        oTreatmentDesignStyle.FileTitle = "Riza"
        oTreatmentDesignStyle.PreviewPathFileName = "RizaPreview"
        oTreatmentDesignStyle.ID = 5
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("PIN")            '6
        oTreatmentDesignStyle.FileTitle = "Karfida"
        oTreatmentDesignStyle.PreviewPathFileName = "KarfidaPreview"
        oTreatmentDesignStyle.ID = 6
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("POST")            '7
        oTreatmentDesignStyle.FileTitle = "Axonas"
        oTreatmentDesignStyle.PreviewPathFileName = "AxonasPreview"
        oTreatmentDesignStyle.ID = 7
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        ' This description is a literal and not a resource lookup, so it stays the same in every
        ' culture.
        oTreatmentDesignStyle.Description = "Sealant"
        oTreatmentDesignStyle.FileTitle = "Sealant"
        oTreatmentDesignStyle.PreviewPathFileName = "SealantPreview"
        oTreatmentDesignStyle.ID = 8
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("FRACTURE")            '9
        oTreatmentDesignStyle.FileTitle = "Katagma"
        oTreatmentDesignStyle.PreviewPathFileName = "KatagmaPreview"
        oTreatmentDesignStyle.ID = 9
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("LESION")            '10
        oTreatmentDesignStyle.FileTitle = "Alloiwsi"
        oTreatmentDesignStyle.PreviewPathFileName = "AlloiwsiPreview"
        oTreatmentDesignStyle.ID = 10
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("APICECTOMY")      '11
        oTreatmentDesignStyle.FileTitle = "Akrorrizektomi"
        oTreatmentDesignStyle.PreviewPathFileName = "AkrorrizektomiPreview"
        oTreatmentDesignStyle.ID = 11
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("MOBILITY")         '12
        oTreatmentDesignStyle.FileTitle = "Kinitikotita"
        oTreatmentDesignStyle.PreviewPathFileName = "KinitikotitaPreview"
        oTreatmentDesignStyle.ID = 12
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("CROSS")        '13
        oTreatmentDesignStyle.FileTitle = "Stavros"
        oTreatmentDesignStyle.PreviewPathFileName = "StavrosPreview"
        oTreatmentDesignStyle.ID = 13
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        oTreatmentDesignStyle.Description = rm.GetString("IMPLANT")        '14
        oTreatmentDesignStyle.FileTitle = "Emfytevma"
        oTreatmentDesignStyle.PreviewPathFileName = "EmfytevmaPreview"
        oTreatmentDesignStyle.ID = 14
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
        oTreatmentDesignStyle = New cTreatmentDesignStyle
        ' This is the last of the sixteen styles. Positions 0 to 15 each hold the style with the
        ' same ID, which is the order GetDesignStyleByID depends on.
        oTreatmentDesignStyle.Description = rm.GetString("XWRIS_APEIKONISI")        '15
        oTreatmentDesignStyle.FileTitle = "Xwris"
        oTreatmentDesignStyle.PreviewPathFileName = "XwrisPreview"
        oTreatmentDesignStyle.ID = 15
        oTreatmentDesignStyle.z_order = "0"
        Add(oTreatmentDesignStyle)
    End Sub

    ''' <summary>
    ''' The ID text is converted to an integer and used as a list position. For example, "5" becomes
    ''' 5 and returns the ROOT style, whose ID is "5". Text that is not numeric throws
    ''' InvalidCastException, and a number outside 0 to 15 throws from the list indexer.
    ''' </summary>
    Public Function GetDesignStyleByID(ByVal ID As String) As cTreatmentDesignStyle
        Return Items(CInt(ID))

    End Function

End Class
