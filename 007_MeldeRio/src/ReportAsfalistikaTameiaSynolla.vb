''' <summary>
''' Declares a public class that has no fields, methods or other members.
''' </summary>
Public Class ReportAsfalistikaTameiaSynolla

End Class
