''' <summary>
''' Groups a control Type, a loaded flag and a ScrollHelper as plain read-write properties with no
''' logic.
''' </summary>
Public Class TabInstanceHelper

    Public Property ControlType As Type
    Public Property ControlLoaded As Boolean

    Public Property ControllScrollHelper As ScrollHelper

End Class
